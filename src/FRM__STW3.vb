' Generates word-processor documents from the records a calling program selects, and can also send
' them automatically and publish social posts from them. Load checks the caller's CLE__CLDP
' parameters and configures the CLE__STWO entity that Init created. It then restores recent
' choices and calls SetStato, which rebuilds the output file name and the enabled state of the
' sending options; later control changes call SetStato again. cmdProcedi hands every choice to
' GeneraFileBnorconf, and the entity reports progress through RemoteEvent into
' GestisciEventiEntity, which updates the status label, opens the e-mail form or publishes posts.
' The caller's parameter object is also the return channel: bPar5 marks success and strPar3
' carries the output path, so Init must run before Load.
Partial Public Class FRM__STW3
    Inherits SytaVan.FRM__CHIL

    'TAMBIENTO2
    Private Moduli_P As Integer = 1073741823
    ''' <summary>
    ''' These fields, with Moduli_P above, are only read back by the matching read-only properties
    ''' below. Nothing in this class assigns them, so they keep their initial values.
    ''' </summary>
    Private ModuliExt_P As Integer = 1073741823
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0
    ''' <summary>
    ''' Created by NTSIstanziaDll in Init and Nothing until then, which is why edPostRuolo_Validated
    ''' tests it before use. Every file name, path and generation step goes through this entity.
    ''' </summary>
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Kept by Init and read by Load as the caller's input. bPar5 and strPar3 are written back so
    ''' the caller learns whether the run completed and where the output went.
    ''' </summary>
    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' When True, SetStato leaves the file name and edFileout alone and only refreshes the sending
    ''' controls. ckSend_CheckedChanged sets it around its own SetStato call and its Finally block
    ''' clears it again.
    ''' </summary>
    Public bSaltaNomeFile As Boolean = False

    ''' <summary>
    ''' Each of these read-only properties returns its backing _P field unchanged.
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
    ''' Handles the entity's RemoteEvent, wired in Init. The base handler and the tag processing run
    ''' only when IsMyThrowRemoteEvent returns True.
    ''' </summary>
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        If Not IsMyThrowRemoteEvent() Then
            Exit Sub
        End If
        MyBase.GestisciEventiEntity(sender, e)
        Dim Items() As String
        Try
            ' One event can carry several messages separated by "|", and each is handled in turn.
            Items = e.TipoEvento.Split("|"c)
            For i As Integer = 0 To Items.Length - 1
                ' The tag is the first ten characters after padding to ten, so a shorter item
                ' never fails on Substring(0, 10). The payload is everything after position 10;
                ' for example "SENDDOC__:42" yields the tag "SENDDOC__:" and the status text
                ' "Invio documento 42".
                Select Case Items(i).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128963546311508960, "Elaborazione record ") & Items(i).Substring(10)
                        ' Refresh forces an immediate repaint, so the label shows the current
                        ' record while processing continues instead of waiting for the form's next
                        ' paint.
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128843405735928180, "Invio documento ") & Items(i).Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        ' Opens the e-mail form on the dttWmai table that the entity prepared,
                        ' with five boolean flags all set to True. What those flags mean belongs
                        ' to the child form.
                        Dim oPar As New CLE__CLDP
                        oPar.ctlPar1 = oCleStwo.dttWmai
                        oPar.bPar1 = True
                        oPar.bPar2 = True
                        oPar.bPar3 = True
                        oPar.bPar4 = True
                        oPar.bPar5 = True
                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316799191734, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
                    Case "PUBBLICA_:"
                        ' Posts are published only when the publish box is ticked; otherwise this
                        ' tag is ignored.
                        If ckPubblicaPost.Checked Then
                            ' The warning appears only when the user will edit the generated
                            ' document afterwards and automatic sending is off.
                            If Not ckSend.Checked And ckModifWordAfter.Checked Then
                                oApp.MsgBoxExclamation(oApp.Tr(Me, 130420317679822370, "Chiudere Microsoft WORD e questa finestra al termine delle modifiche da eseguire su word per far partire l'invio automatico del file"))
                            End If
                            Dim strErr As String = ""
                            ' One post child window is opened per row of dttPubblica. Failures are
                            ' gathered in strErr so that the user sees a single summary after the
                            ' loop rather than one message per row.
                            For f As Integer = 0 To oCleStwo.dttPubblica.Rows.Count - 1
                                Dim oParPost As New CLE__CLDP
                                oParPost.strPar1 = NTSCStr(oCleStwo.dttPubblica.Rows(f).Item("file"))
                                ' SelectedRtf returns only the current selection, so the whole box
                                ' is selected first to pass the complete formatted text.
                                edTestoPost.SelectAll()
                                oParPost.strPar3 = edTestoPost.SelectedRtf
                                oParPost.ctlPar1 = oCleStwo.dttPubblica.Rows(f)
                                ' Inverted flag: ticking ckModificaPost means the user wants to
                                ' review each post, so the "do not ask for confirmation" flag
                                ' becomes False.
                                oParPost.bPar1 = Not ckModificaPost.Checked
                                'cleSoci={strPar1=Codice file , strPar2=Testo, ctlPar1=datatable record da pubblicare, bPar1= Non chiedere conferma su invio automatico post, bPar2= oDataSetPar1 contiene anche altri ruoli non settati in oCleStwo.oCleComm.ddsRuoli, bPar3=oDataSetPar1 contiene tutti i ruoli , strPar4= Codice ruolo da utilizzare, strPar5=Chiamante, strPar6=Tipo archivio (per ruoliprg), strPar7=Codice archivio (per ruoliprg), ctlPar2=Dataset autorizz ruoliprg, bPar4= se aprendo l'archivio richiesto per l'autorizzazione ruoliprg è andato in errore, bPar5= valore di uscita, segnala se non ci sono ruoli validi da utilizzare per postare, bPar6= se .t. per ogni ruolo presente nel post se non trovato chiede fino a che non viene dato conferma non solo 1 volta, ddsRuoli=Recordset dei ruoli da utilizzare in oModelPossibili, bPar7= ignora la verifica autorizz ruoliprg, bPar8= nel caso bPar7 sia = .f. verifica che l'operatore è associato ai ruoli passati con l'autorizzazione per il conto, bPar9=Chiedi conferma 2 volte nel caso di errore, strPar8=manda in errore forzato e ne stampa l'errore, bPar10= verifica le regole sui documenti pubblici e privati., bPar11(Postasocial)=. se un modello post di default è selezionato, bPar12= filtra post di default x tabella (Da mettere prima di bPar11), bPar13= stampa delle statistiche
                                If Me.ckPostSoloRuolo.Checked Then
                                    oParPost.strPar4 = Me.edPostRuolo.Text
                                    oParPost.bPar2 = Me.ckAltriRuoli.Checked
                                End If
                                ' RunChild returns only after the child has finished. Its bPar5 is
                                ' read afterwards, and True means that no relations were found for
                                ' that account.
                                oMenu.RunChild("SytaVan", "FRMXXNEWP", "", DittaCorrente, "", "BNXXSOCI", oParPost, "", True, True)
                                If oParPost.bPar5 = True Then
                                    strErr = strErr & oApp.Tr(Me, 130420318312795171, "Per il conto |" + NTSCStr(oCleStwo.dttPubblica.Rows(f).Item("conto")) + "| non sono state trovate relazioni. Post non pubblicato." & vbCrLf)
                                End If
                            Next
                            ' An empty strErr means every row was posted, so no message is shown.
                            If strErr <> "" Then oApp.MsgBoxExclamation(strErr)
                        End If
                End Select
            Next

        Catch ex As Exception
            ' Because the loop sits inside the Try, an exception stops processing of the remaining
            ' items of this event. The error goes to GestError.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Shadows the base Init. It stores the menu, application and caller parameters, builds the
    ''' form and creates and initialises the entity. It returns False if either the creation or the
    ''' entity's Init fails.
    ''' </summary>
    Public Shadows Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App

        oCallParams = Param


        ' An empty Ditta falls back to the application's current company. Load later replaces it
        ' with oCallParams.Ditta.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        InitializeComponent()
        ' The designed size becomes the minimum size. ActivatedFirst lowers this minimum again
        ' when it hides the post frame.
        Me.MinimumSize = Me.Size
        Dim strErr As String = ""


        ' On failure a message is shown and oCleStwo stays Nothing, so the form must not be used
        ' further.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW3", "BE__STWO", oCleStwo, strErr) Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If

        ' Remoting reports whether the entity runs remotely and fills in the server and port that
        ' oCleStwo.Init then receives.
        bRemoting = Menu.Remoting("BN__STW3", strRemoteServer, strRemotePort)
        ' The handler is attached before the entity's Init runs, so any RemoteEvent raised from
        ' that point on reaches GestisciEventiEntity.
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
        If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then
            Return False
        Else
            ' The menu's shared oCleComm is handed to the entity only after its Init succeeds.
            oCleStwo.oCleComm = oMenu.oCleComm

            Return True
        End If
    End Function
    ''' <summary>
    ''' Called from Load after the entity is configured and before any combo box value is
    ''' preselected. The begin/end init calls sit outside the Try, so the closing call still runs
    ''' when a step throws, because the Catch absorbs the error.
    ''' </summary>
    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)
        Try
            Dim dtb As DataTable
            Dim dtbSendTipo As DataTable
            Dim dtbInviaA As DataTable

            ' Each combo box is bound to a small code/description table. SelectedValue returns the
            ' "cod" column, and the rest of the form compares it: "U" means a single file,
            ' anything else means one file per customer or supplier.
            dtb = New DataTable
            dtb.Columns.Add("cod", GetType(String))
            dtb.Columns.Add("val", GetType(String))
            dtb.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
            dtb.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})
            dtb.AcceptChanges()
            Me.cbTipofile.DataSource = dtb
            Me.cbTipofile.ValueMember = "cod"
            Me.cbTipofile.DisplayMember = "val"

            dtbSendTipo = New DataTable
            dtbSendTipo.Columns.Add("cod", GetType(String))
            dtbSendTipo.Columns.Add("val", GetType(String))
            ' The blank code means "use the setting in the customer/supplier record". SetStato and
            ' cbSendTipo_SelectedValueChanged allow certified mail only for this code and for "S".
            dtbSendTipo.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            dtbSendTipo.Rows.Add(New Object() {"S", "E-mail Internet"})
            dtbSendTipo.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            dtbSendTipo.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            dtbSendTipo.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            dtbSendTipo.Rows.Add(New Object() {"H", "HylaFAX"})
            dtbSendTipo.AcceptChanges()
            Me.cbSendTipo.DataSource = dtbSendTipo
            Me.cbSendTipo.ValueMember = "cod"
            Me.cbSendTipo.DisplayMember = "val"

            ' The "E" and "O" codes reach the entity as strTipoInviaA in cmdProcedi, together with
            ' the address typed in edInviaA.
            dtbInviaA = New DataTable
            dtbInviaA.Columns.Add("cod", GetType(String))
            dtbInviaA.Columns.Add("val", GetType(String))
            dtbInviaA.Rows.Add(New Object() {"E", "Invia anche a"})
            dtbInviaA.Rows.Add(New Object() {"O", "Invia solo a"})
            dtbInviaA.AcceptChanges()
            Me.cbInviaA.DataSource = dtbInviaA
            Me.cbInviaA.ValueMember = "cod"
            Me.cbInviaA.DisplayMember = "val"

            ' NTSSetParam gives each control its translated caption, and the check boxes also
            ' receive the two values "S" and "N".
            Me.cbTipofile.NTSSetParam(oApp.Tr(Me, 128963546613702262, "Tipo di file da generare"))
            Me.ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963546652765512, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            Me.edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "File da creare"), 256)
            Me.edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256)

            Me.ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963546750736143, "Invia anche agli agenti per conoscenza"), "S", "N")
            Me.ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963546779330442, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            Me.edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963546820581234, "Oggetto invio automatico"), 500)
            Me.cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963546848394268, "Tipo di invio automatico"))
            Me.ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963546873707254, "Invia automaticamente tramite"), "S", "N")
            Me.edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963546909801697, "Data elaborazione"), False)
            Me.ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318831079738, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
            Me.ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319240144856, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")
            Me.ckDaReferente.NTSSetParam(oMenu, oApp.Tr(Me, 130494741907212679, "Invia al referente del documento"), "S", "N")
            Me.cbInviaA.NTSSetParam(oApp.Tr(Me, 130494741907192661, "Invia A"))
            Me.edInviaA.NTSSetParam(oMenu, oApp.Tr(Me, 130494741907202668, "Invia A"), 0)

            ' These are the two fields that Zoom handles with its own file and folder dialogs.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True

            ' The script hook runs after all defaults are set, so a script can override any of
            ' them.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub
    ''' <summary>
    ''' Recomputes the output name and the state of the sending controls. It is called from Load and
    ''' whenever the file type, the template or the send box changes. The base name comes from the
    ''' template through GetNomeDaFile, and a suffix is built from the first row returned by
    ''' GetDatiParc or GetDatiOrd. edFileout becomes a single space when there is no template or no
    ''' data.
    ''' </summary>
    Public Overridable Sub SetStato()
        Dim dttWord As New DataTable()
        Try
            If Not bSaltaNomeFile Then
                ' For this caller only single-file mode builds a name, and Load forces that mode
                ' for it anyway.
                If Me.oCleStwo.strPrgParent = "BNPABOLL" Then
                    If cbTipofile.SelectedValue = "U" Then
                        If edModello.Text.Trim <> "" Then
                            Me.oCleStwo.strPathFile = Me.oCleStwo.GetPathDaGenerare(edModello.Text)
                            Me.oCleStwo.strNomeFile = Me.oCleStwo.GetNomeDaFile(edModello.Text)

                            If Me.oCleStwo.GetDatiParc(dttWord) Then
                                ' With the NomeDocWordNumero option, the document number is
                                ' appended padded to nine digits, followed by the trimmed series.
                                ' For example, tm_numdoc 42 with series "A " gives name &
                                ' "000000042A".
                                If CBool(oMenu.GetSettingBus("BSPABOLL", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Then
                                    Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & NTSCInt(dttWord.Rows(0).Item("tm_numdoc")).ToString("000000000") & NTSCStr(dttWord.Rows(0).Item("tm_serie")).Trim
                                Else
                                    ' Without the option, the name is the template name plus
                                    ' today's date as yyyymmdd, the database name, the unpadded
                                    ' number, the untrimmed series and the account padded to nine
                                    ' digits, so account 1234 becomes "000001234".
                                    Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & System.DateTime.Now.Year.ToString & System.DateTime.Now.Month.ToString("00") & System.DateTime.Now.Day.ToString("00") & oApp.Db.Nome & NTSCInt(dttWord.Rows(0).Item("tm_numdoc")).ToString & NTSCStr(dttWord.Rows(0).Item("tm_serie")) & NTSCInt(dttWord.Rows(0).Item("tm_conto")).ToString("000000000")
                                End If
                                ' In this branch no extension is appended, unlike the general
                                ' single-file case further down.
                                edFileout.Text = Me.oCleStwo.strPathFile + Me.oCleStwo.strNomeFile
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If

                    End If
                Else
                    ' The name is cleared first, so a missing template never leaves a name from an
                    ' earlier call in place.
                    Me.oCleStwo.strNomeFile = ""

                    ' In multi-file mode edFileout holds only the destination folder, set further
                    ' down. Unlike the single-file branch, the computed name replaces the template
                    ' name instead of extending it.
                    If cbTipofile.SelectedValue <> "U" Then
                        lbDescPerc.Text = oApp.Tr(Me, 130421138857272487, "Destinazione")
                        If edModello.Text.Trim <> "" Then
                            Me.oCleStwo.strPathFile = Me.oCleStwo.GetPathDaGenerare(edModello.Text)
                            Me.oCleStwo.strNomeFile = Me.oCleStwo.GetNomeDaFile(edModello.Text)

                            If Me.oCleStwo.GetDatiOrd(dttWord) Then
                                ' Either of the two caller option settings turns on number-based
                                ' naming.
                                If CBool(oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Or CBool(oMenu.GetSettingBus("BSCRGSOF", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Then

                                    If Me.oCleStwo.strPrgParent = "BNCRGSOF" Then
                                        ' The order number and version are each zero-padded to
                                        ' nine characters, and a blank series is dropped. For
                                        ' example, order 15, version 2 and series " " give
                                        ' "000000015000000002".
                                        Me.oCleStwo.strNomeFile = NTSCStr(dttWord.Rows(0).Item("td_numord")).PadLeft(9, "0"c) & NTSCStr(dttWord.Rows(0).Item("td_vers")).PadLeft(9, "0"c) & NTSCStr(IIf(NTSCStr(dttWord.Rows(0).Item("td_serie")) = " ", "", NTSCStr(dttWord.Rows(0).Item("td_serie"))))
                                    Else
                                        ' The year and order number are concatenated without
                                        ' padding, so year and number stay separate only through
                                        ' the order in which they are appended.
                                        Me.oCleStwo.strNomeFile = NTSCInt(dttWord.Rows(0).Item("td_anno")) & NTSCInt(dttWord.Rows(0).Item("td_numord")) & NTSCStr(IIf(NTSCStr(dttWord.Rows(0).Item("td_serie")) = " ", "", NTSCStr(dttWord.Rows(0).Item("td_serie"))))
                                    End If


                                Else
                                    Select Case Me.oCleStwo.strPrgParent
                                        Case "BNCRGSOF"
                                            ' The lead code is left-padded with zeros to seven
                                            ' characters, so "123" becomes "0000123" after the
                                            ' date, database, order, version and series.
                                            Me.oCleStwo.strNomeFile = CStr(Year(Now)) & Strings.Right("00" & CStr(Month(Now)), 2) & Strings.Right("00" & CStr(Now.Day), 2) & oApp.Db.Nome & NTSCStr(dttWord.Rows(0).Item("td_numord")) & NTSCStr(dttWord.Rows(0).Item("td_vers")) & NTSCStr(dttWord.Rows(0).Item("td_serie")) & "".PadLeft(7 - Len(NTSCStr(dttWord.Rows(0).Item("td_codlead"))), "0"c) & NTSCStr(dttWord.Rows(0).Item("td_codlead"))
                                        Case "BNPASTSS"
                                            ' For this caller the name is taken unchanged from the
                                            ' caller's strPar4, ignoring the template name.
                                            Me.oCleStwo.strNomeFile = Me.oCallParams.strPar4
                                        Case "BNCVGESC"
                                            ' Date, then company, then the cv_idprev value as an
                                            ' integer.
                                            Me.oCleStwo.strNomeFile = CStr(Now.Year) & Now.Month.ToString.PadLeft(2, "0"c) & Now.Day.ToString.PadLeft(2, "0"c) & DittaCorrente & CStr(NTSCInt(dttWord.Rows(0).Item("cv_idprev")))
                                        Case Else
                                            ' Default form: date, company, year, order number,
                                            ' series and account, none of them padded.
                                            Me.oCleStwo.strNomeFile = CStr(Now.Year) & Now.Month.ToString.PadLeft(2, "0"c) & Now.Day.ToString.PadLeft(2, "0"c) & DittaCorrente & CStr(NTSCInt(dttWord.Rows(0).Item("td_anno"))) & CStr(NTSCInt(dttWord.Rows(0).Item("td_numord"))) & NTSCStr(dttWord.Rows(0).Item("td_serie")) & NTSCStr(dttWord.Rows(0).Item("td_conto"))


                                    End Select
                                End If
                                ' Only the folder is shown, because each customer or supplier gets
                                ' its own file in this mode.
                                edFileout.Text = Me.oCleStwo.strPathFile
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If
                        ' In multi-file mode editing the document afterwards is switched off and
                        ' locked. The send box goes through GctlSetVisEnab.
                        ckModifWordAfter.Checked = False
                        ckModifWordAfter.Enabled = False
                        GctlSetVisEnab(ckSend, False)
                    Else
                        ' Single-file mode: the label now describes a file name rather than a
                        ' destination folder. This literal text is not passed through Tr.
                        lbDescPerc.Text = "Nome del file"
                        If edModello.Text.Trim <> "" Then
                            Me.oCleStwo.strPathFile = Me.oCleStwo.GetPathDaGenerare(edModello.Text)
                            Me.oCleStwo.strNomeFile = Me.oCleStwo.GetNomeDaFile(edModello.Text)

                            If Me.oCleStwo.GetDatiOrd(dttWord) Then
                                If CBool(oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Or CBool(oMenu.GetSettingBus("BSCRGSOF", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Then

                                    ' For these two callers only today's date is appended,
                                    ' whichever option is set.
                                    If Me.oCleStwo.strPrgParent = "BNCVGESC" Or Me.oCleStwo.strPrgParent = "BNCSGSCO" Then
                                        Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & CStr(Year(Now)) & Strings.Right("00" & CStr(Month(Now)), 2) & Strings.Right("00" & CStr(Now.Day), 2)
                                    Else
                                        If Me.oCleStwo.strPrgParent = "BNCRGSOF" Then
                                            ' Same padded number, version and series format as in
                                            ' the multi-file branch, but appended to the template
                                            ' name.
                                            Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & NTSCStr(dttWord.Rows(0).Item("td_numord")).PadLeft(9, "0"c) & NTSCStr(dttWord.Rows(0).Item("td_vers")).PadLeft(9, "0"c) & NTSCStr(IIf(NTSCStr(dttWord.Rows(0).Item("td_serie")) = " ", "", NTSCStr(dttWord.Rows(0).Item("td_serie"))))

                                        Else
                                            Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & CStr(NTSCInt(dttWord.Rows(0).Item("td_anno"))) & CStr(NTSCInt(dttWord.Rows(0).Item("td_numord"))) & NTSCStr(IIf(NTSCStr(dttWord.Rows(0).Item("td_serie")) = " ", "", NTSCStr(dttWord.Rows(0).Item("td_serie"))))

                                        End If


                                    End If
                                Else
                                    If Me.oCleStwo.strPrgParent = "BNCVGESC" Or Me.oCleStwo.strPrgParent = "BNCSGSCO" Then
                                        Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & CStr(Year(Now)) & Strings.Right("00" & CStr(Month(Now)), 2) & Strings.Right("00" & CStr(Now.Day), 2)

                                    Else
                                        Select Case Me.oCleStwo.strPrgParent
                                            Case "BNCRGSOF"
                                                ' Same lead-code format as in the multi-file branch,
                                                ' appended to the template name.
                                                Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & CStr(Year(Now)) & Strings.Right("00" & CStr(Month(Now)), 2) & Strings.Right("00" & CStr(Now.Day), 2) & oApp.Db.Nome & NTSCStr(dttWord.Rows(0).Item("td_numord")) & NTSCStr(dttWord.Rows(0).Item("td_vers")) & NTSCStr(dttWord.Rows(0).Item("td_serie")) & "".PadLeft(7 - Len(NTSCStr(dttWord.Rows(0).Item("td_codlead"))), "0"c) & NTSCStr(dttWord.Rows(0).Item("td_codlead"))
                                            Case "BNPASTSS"
                                                Me.oCleStwo.strNomeFile = Me.oCallParams.strPar4
                                            Case Else
                                                Me.oCleStwo.strNomeFile = Me.oCleStwo.strNomeFile & CStr(Now.Year) & Now.Month.ToString.PadLeft(2, "0"c) & Now.Day.ToString.PadLeft(2, "0"c) & DittaCorrente & CStr(NTSCInt(dttWord.Rows(0).Item("td_anno"))) & CStr(NTSCInt(dttWord.Rows(0).Item("td_numord"))) & NTSCStr(dttWord.Rows(0).Item("td_serie")) & NTSCStr(dttWord.Rows(0).Item("td_conto"))

                                        End Select
                                    End If
                                End If
                                ' The full path is the folder, the name and the template's
                                ' extension as returned by RitornaExt.
                                edFileout.Text = Me.oCleStwo.strPathFile + Me.oCleStwo.strNomeFile + Me.oCleStwo.RitornaExt(edModello.Text)
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If
                        GctlSetVisEnab(edFileout, False)

                        GctlSetVisEnab(ckModifWordAfter, False)
                        ' Editing afterwards is switched on whenever the box is still enabled
                        ' after GctlSetVisEnab.
                        If ckModifWordAfter.Enabled Then
                            ckModifWordAfter.Checked = True
                        End If

                        ' In single-file mode automatic sending stays available only to the two
                        ' order and offer callers; for every other caller it is unticked and
                        ' locked. The check uses the upper-cased caller code from strPar1.
                        If oCallParams.strPar1.ToUpper <> "BNORGSOR" And oCallParams.strPar1.ToUpper <> "BNCRGSOF" Then
                            ckSend.Checked = False
                            ckSend.Enabled = False
                        End If
                    End If
                End If
            End If
            ' This block also runs when bSaltaNomeFile skipped the name logic. When sending is on,
            ' every send option goes through GctlSetVisEnab; when it is off, they are all disabled
            ' and the subject is cleared.
            If ckSend.Checked Then
                GctlSetVisEnab(cbSendTipo, False)
                GctlSetVisEnab(edOggettoInvio, False)
                GctlSetVisEnab(ckRicConferm, False)
                GctlSetVisEnab(ckAncheAgenti, False)
                GctlSetVisEnab(ckConsentiMod, False)
                GctlSetVisEnab(ckConvPdf, False)
                GctlSetVisEnab(ckDaReferente, False)
                ' Certified mail is offered only for the blank code and "S", the same rule as in
                ' cbSendTipo_SelectedValueChanged.
                If cbSendTipo.SelectedValue = " " OrElse cbSendTipo.SelectedValue = "S" Then
                    GctlSetVisEnab(ckPec, False)
                Else
                    ckPec.Enabled = False
                End If

                ' Whether the extra-recipient controls can be used depends on the records forming
                ' one single document.
                AbilitaFunzioniInvioDocumentoSingolo()
            Else
                cbSendTipo.Enabled = False
                edOggettoInvio.Text = ""
                edOggettoInvio.Enabled = False
                ckRicConferm.Enabled = False
                ckAncheAgenti.Enabled = False
                ckConsentiMod.Enabled = False
                ckConvPdf.Enabled = False
                ckPec.Enabled = False
                ckDaReferente.Enabled = False
                cbInviaA.Enabled = False
                edInviaA.Enabled = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' The focused control decides the action: a file dialog for the template, a folder dialog for
    ''' the output, and the standard zoom for anything else. Focus is then returned to that control.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim wFocused As Control = Nothing

        Try
            wFocused = Me.NTSFindControlFocused(Me)
            If wFocused.Name = edModello.Name Then
                ' The dialog starts in the template's folder, with the older template type as the
                ' default extension and first filter.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            ElseIf wFocused.Name = edFileout.Name Then
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                FolderBrowserDialog1.oMenu = oMenu
                If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath.Trim
                    ' A trailing backslash is added when it is missing. In single-file mode the
                    ' computed name and the template extension follow, so choosing "D:\Out" gives
                    ' "D:\Out\" & strNomeFile & extension.
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
                        edFileout.Text = edFileout.Text + "\"
                    End If
                    If Me.cbTipofile.SelectedValue = "U" Then
                        edFileout.Text = edFileout.Text + oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        edFileout.Text = edFileout.Text
                    End If
                End If
            Else
                NTSCallStandardZoom()
            End If
            wFocused.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the rows to process and treats them as one document only when every row has the same
    ''' company, type, year, series and number as the first row. Only a single document unlocks the
    ''' extra-recipient controls.
    ''' </summary>
    Public Overridable Sub AbilitaFunzioniInvioDocumentoSingolo()
        Try
            Dim dttBnorconf As DataTable
            Dim bDocumentoSingolo As Boolean

            dttBnorconf = Me.oCleStwo.RitornaDatiDaElaborare_Bnorconf(False)
            If dttBnorconf.Rows.Count > 0 Then
                ' Select counts the rows that match the first row's key, and the document is
                ' single only when that count equals the total. For example, three rows with the
                ' same key give 3 = 3; one row that differs gives 2 ≠ 3. Text values are quoted
                ' with CStrSQL, and year and number are inserted as integers.
                If dttBnorconf.Select("codditt = " & CStrSQL(dttBnorconf.Rows(0).Item("codditt")) & " AND td_tipork = " & CStrSQL(dttBnorconf.Rows(0).Item("td_tipork")) & " AND td_anno = " & NTSCInt(dttBnorconf.Rows(0).Item("td_anno")) & " AND td_serie = " & CStrSQL(dttBnorconf.Rows(0).Item("td_serie")) & " AND td_numord = " & NTSCInt(dttBnorconf.Rows(0).Item("td_numord"))).Length = dttBnorconf.Rows.Count Then
                    bDocumentoSingolo = True
                Else
                    bDocumentoSingolo = False
                End If
            Else
                ' With no rows at all the controls stay disabled.
                bDocumentoSingolo = False
            End If

            If bDocumentoSingolo Then
                GctlSetVisEnab(cbInviaA, False)
                GctlSetVisEnab(edInviaA, False)
            Else
                cbInviaA.Enabled = False
                edInviaA.Enabled = False

            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Checks the call parameters in order: parameter object, company code, company data, caller
    ''' name and selection query. The first failure shows a message and closes the window. Only when
    ''' all five checks pass does it configure the entity, the controls and the restored choices.
    ''' </summary>
    Public Overridable Sub FRM__STW3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547249809423, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            Else
                ' Reset first, so the caller sees "not completed" unless cmdProcedi later
                ' succeeds.
                oCallParams.bPar5 = False
                If oCallParams.Ditta = "" Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128963547346061887, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                    Me.Close()
                    Exit Sub
                Else
                    ' The company has to be readable by the entity; otherwise the window closes
                    ' with an "invalid company" message.
                    If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                        oApp.MsgBoxErr(oApp.Tr(Me, 128963547476846485, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                        Me.Close()
                        Exit Sub
                    Else
                        DittaCorrente = oCallParams.Ditta

                        If oCallParams.strPar1 = "" Then
                            oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                            Me.Close()
                            Exit Sub
                        Else
                            If oCallParams.strPar2 = "" Then
                                oApp.MsgBoxErr(oApp.Tr(Me, 128963547668101381, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                                Me.Close()
                                Exit Sub
                            Else
                                ' The caller's program code, its record query and its
                                ' customer/supplier flag go to the entity.
                                Me.oCleStwo.PrgParent = oCallParams.strPar1
                                Me.oCleStwo.strQuery = oCallParams.strPar2
                                Me.oCleStwo.bckCliForn = oCallParams.bPar1

                                ' Extra selection text is read from a setting whose name is the
                                ' caller's program code.
                                Me.oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
                                ' The document type is overridden only by a one-character strPar3
                                ' and a caller whose code has "OR" as its third and fourth
                                ' characters; for example, "BNORGSOR" gives "OR". Substring(2, 2)
                                ' needs a code of at least four characters.
                                If oCallParams.strPar3.Trim <> "" And oCallParams.strPar1.Substring(2, 2).ToUpper = "OR" And oCallParams.strPar3.Length = 1 Then
                                    Me.oCleStwo.strTipork = oCallParams.strPar3
                                End If
                                ' GctlTipoDoc was emptied in Init and now follows the entity's
                                ' document type.
                                GctlTipoDoc = Me.oCleStwo.strTipork
                                Me.lbStatus.Text = ""

                                Me.oCleStwo.LeggiPercorsi()
                                ' For this caller strPar3 and strPar4 carry SQL texts instead of
                                ' their usual meaning, and ctlPar1 carries a DataSet.
                                If Me.oCleStwo.strPrgParent = "BNORSCHO" Then
                                    Me.oCleStwo.bStampaWordRaggruppata = oCallParams.bPar2
                                    Me.oCleStwo.dsScho = CType(oCallParams.ctlPar1, DataSet)
                                    Me.oCleStwo.strSQLRipartisciTaglieRagg = oCallParams.strPar3
                                    Me.oCleStwo.strSQLTaglieRagg = oCallParams.strPar4
                                End If
                                If Me.oCleStwo.strPrgParent = "BNCRGSOF" Then
                                    If oCallParams.strPar3 <> "" Then
                                        Me.oCleStwo.strQueryWordTestoffPath = oCallParams.strPar3
                                    End If
                                End If
                                ' The post box colours come from the menu and are set before
                                ' InitControls runs.
                                Me.edTestoPost.BackColor = oMenu.oSocialColorBack
                                edTestoPost.ForeColor = oMenu.oSocialColorText
                                ' InitControls must come before the preselections below, because
                                ' SelectedValue = "U" can only match once the combo box has its
                                ' data source.
                                Me.InitControls()


                                ' These callers are locked to single-file output, with editing
                                ' afterwards ticked.
                                If Me.oCleStwo.strPrgParent = "BNCRGSOF" Or Me.oCleStwo.strPrgParent = "BNORGSOR" Then
                                    Me.cbTipofile.SelectedValue = "U"
                                    Me.cbTipofile.Enabled = False
                                    GctlSetVisEnab(ckModifWordAfter, False)
                                    Me.ckModifWordAfter.Checked = True
                                End If
                                ' This caller is also locked to single-file output. It passes two
                                ' amounts in dPar1 and dPar2, and the referent option is hidden.
                                If Me.oCleStwo.strPrgParent = "BNPABOLL" Then
                                    Me.cbTipofile.SelectedValue = "U"
                                    Me.cbTipofile.Enabled = False
                                    Me.oCleStwo.dPabollBaseRit = oCallParams.dPar1
                                    Me.oCleStwo.dPabollBaseCascom = oCallParams.dPar2
                                    ckDaReferente.Visible = False
                                End If

                                GctlSetRoules()
                                Me.edDtelab.Text = System.DateTime.Now.ToShortDateString
                                ' The last template is remembered per caller and document type.
                                ' The key is "BS" followed by the caller code from its third
                                ' character, so "BNORGSOR" gives "BSORGSOR" with the value
                                ' "UltimoModello" & strTipork; FormClosing writes the same key.
                                Me.edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" + Me.oCleStwo.strTipork, "", " ", "")
                                ' Stored as "-1" or "0". A non-zero value checks the box; otherwise it starts
                                ' unchecked.
                                Dim bConsentiMod As Boolean = CBool(NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0")))
                                ' Values are stored as "-1" or "0"; NTSCInt converts them and
                                ' CBool turns any non-zero value into True.
                                Me.ckConvPdf.Checked = CBool(NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", "0", " ", "0")))
                                Me.ckPubblicaPost.Checked = CBool(NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", "0", " ", "0")))
                                ' These three values are converted by CBool directly from the
                                ' stored text "-1" or "0", without NTSCInt.
                                Me.ckPostSoloRuolo.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", "0", ".", "0"))
                                Me.edPostRuolo.Text = oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", "", ".", "")
                                Me.ckAltriRuoli.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", "0", ".", "0"))
                                Me.ckModificaPost.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", "0", ".", "0"))


                                ' When the setting is on, the box goes through GctlSetVisEnab and
                                ' is ticked; otherwise it is simply unticked.
                                If bConsentiMod Then
                                    GctlSetVisEnab(ckConsentiMod, False)
                                    Me.ckConsentiMod.Checked = True
                                Else
                                    Me.ckConsentiMod.Checked = False
                                End If
                                ' Defaults are applied after the recent values are restored, and
                                ' SetStato runs last so the file name reflects the final template
                                ' and file type.
                                Me.GctlApplicaDefaultValue(False)


                                Me.SetStato()

                                ' A single space means that no user-level choice exists, so the
                                ' general setting is used instead.
                                Dim strDefaultNotifica As String = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
                                If strDefaultNotifica = " " Then
                                    Me.ckRicConferm.Checked = CBool(oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0"))
                                Else
                                    Me.ckRicConferm.Checked = CBool(strDefaultNotifica)
                                End If
                                ' The option for showing quantities with two decimals is read only
                                ' for the two order callers.
                                Select Case Me.oCleStwo.strPrgParent.ToUpper
                                    Case "BNORGSOR", "BNORCONF"
                                        Me.oCleStwo.bSuWordEsponiQta2Dec = CBool(oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "SuWordEsponiQta2Dec", "0", " ", "0"))
                                End Select
                                If Me.oCleStwo.strPrgParent = "BNPASTSS" Then
                                    Me.oCleStwo.strPar5 = oCallParams.strPar5
                                End If

                                ' The certified-mail user is looked up first among the user
                                ' options and then among the general options.
                                Me.oCleStwo.strPec = oMenu.GetSettingBus("OPZIONIUT", ".", ".", "UtentePEC", "", ".", "")
                                If Me.oCleStwo.strPec.Trim = "" Then
                                    Me.oCleStwo.strPec = oMenu.GetSettingBus("OPZIONI", ".", ".", "UtentePEC", "", ".", "")
                                End If

                                If Me.oCleStwo.strPec.Trim <> "" Then
                                    Dim strEmailName As String = ""

                                    ' The certified-mail box appears only when an operator e-mail
                                    ' name is found, and that name is appended to its caption. Its
                                    ' ticked state is restored from the recent "ckPec" key that
                                    ' FormClosing saves.
                                    If Me.oCleStwo.GetEmailOperatFromUser(oCleStwo.strPec, strEmailName) Then
                                        If strEmailName <> "" Then
                                            Me.ckPec.Text += strEmailName
                                            Me.ckPec.Visible = True
                                            Me.ckPec.Checked = CBool(NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "ckPec", "0", " ", "0")))
                                        End If
                                    End If
                                End If
                                ' In IsBis mode, without bit 32 of the company's module flags the
                                ' "allow editing" box is hidden. Editing afterwards, font and
                                ' colour are always hidden in this mode.
                                If IsBis() Then
                                    If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                                        Me.ckConsentiMod.Checked = False
                                        Me.ckConsentiMod.Visible = False
                                    End If
                                    Me.ckModifWordAfter.Checked = False
                                    Me.ckModifWordAfter.Visible = False
                                    Me.cmdFont.Visible = False
                                    Me.cmdColore.Visible = False

                                End If

                            End If
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Calls the publish handler directly, because ticking the box in Load to a value it already
    ''' has raises no CheckedChanged event, and the dependent post controls would otherwise keep
    ''' their designed state.
    ''' </summary>
    Public Overridable Sub FRM__STW3_ActivatedFirst(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ActivatedFirst
        Try
            ckPubblicaPost_CheckedChanged(Me, Nothing)
            ' For users with SocialUser "N", the post frame is hidden and both the minimum size
            ' and the height shrink by the frame's height.
            If oApp.User.SocialUser = "N" Then
                fmPost.Visible = False
                Me.MinimumSize = New System.Drawing.Size(Me.Width, Me.Height - Me.fmPost.Height)
                Me.Height = Me.MinimumSize.Height

            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub FRM__STW3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only a bare F5 opens Zoom; F5 combined with Ctrl, Alt or Shift is left to other
            ' handlers.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Me.Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the recent template and the certified-mail choice per caller, under the same keys that
    ''' Load reads.
    ''' </summary>
    Public Overridable Sub FRM__STW3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Load closes the window without call parameters or caller name: nothing to save.
            If oCallParams Is Nothing OrElse oCallParams.strPar1 = "" Then Exit Sub
            oMenu.SaveSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" + Me.oCleStwo.strTipork, Me.edModello.Text, " ", "NS.", "...", "...")
            ' Saved only while the box is visible, so a hidden box never overwrites a value stored
            ' earlier.
            If Me.ckPec.Visible Then
                oMenu.SaveSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "ckPec", If(Me.ckPec.Checked, "-1", "0"), " ", "NS.", "...", "...")
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try
            Me.SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub edModello_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try
            Me.SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' In single-file mode SetStato is told to skip the name logic, so toggling the send box keeps
    ''' the output path shown, including one chosen through Zoom. Only the sending controls are
    ''' refreshed.
    ''' </summary>
    Public Overridable Sub ckSend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            If Me.cbTipofile.SelectedValue = "U" Then
                bSaltaNomeFile = True
            End If
            Me.SetStato()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            bSaltaNomeFile = False
        End Try
    End Sub
    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            ' Marks the run as not completed for the caller before closing.
            Me.oCallParams.bPar5 = False
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Checks licensing, saves the recent settings and runs the generation with the form's choices.
    ''' On success it reports the result, returns success and the output path to the caller, and
    ''' closes the window.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click

        Dim strErr As String = ""
        Try
            If Me.ckSend.Checked Then
                ' In IsBis mode automatic sending needs bit 32 of the company's module flags, the
                ' e-mail module named in the message.
                If CLN__STD.IsBis AndAlso (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If

            ' These values are passed even when the extra-recipient controls are disabled.
            Me.oCleStwo.strTipoInviaA = Me.cbInviaA.SelectedValue
            Me.oCleStwo.strInviaA = Me.edInviaA.Text

            ' Settings are saved before generation starts, so they are kept even if the generation
            ' fails.
            oMenu.SaveSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", If(Me.ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
            oMenu.SaveSettingBusDitt(DittaCorrente, Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", If(Me.ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")
            ' The post settings are saved only when the post frame is visible, which
            ' ActivatedFirst decides.
            If Me.fmPost.Visible Then
                oMenu.SaveSettingBus(Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", If(Me.ckPubblicaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", If(Me.ckPostSoloRuolo.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", Me.edPostRuolo.Text, " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", If(Me.ckAltriRuoli.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(Me.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", If(Me.ckModificaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")

            End If
            ' The version check is skipped for ".ott" templates. The last four characters are
            ' lower-cased first, so ".OTT" is skipped too.
            If Microsoft.VisualBasic.Right(Me.edModello.Text.Trim, 4).ToLower <> ".ott" Then
                Me.oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""
            Me.Cursor = Cursors.WaitCursor

            ' Certified mail is used only when the box is both ticked and visible.
            Me.oCleStwo.bUsaPec = Me.ckPec.Checked And Me.ckPec.Visible

            ' strErr collects the sending results. When GeneraFileBnorconf returns False, only the
            ' cursor is reset and the window stays open for another attempt.
            If Not Me.oCleStwo.GeneraFileBnorconf(Me.cbTipofile.SelectedValue, Me.edModello.Text.Trim, Me.edFileout.Text.Trim, Me.ckModifWordAfter.Checked, Me.edDtelab.Text, Me.ckSend.Checked, Me.cbSendTipo.SelectedValue, Me.edOggettoInvio.Text, Me.ckRicConferm.Checked, Me.ckAncheAgenti.Checked, strErr, Me.ckConsentiMod.Checked, Me.ckConvPdf.Checked) Then
                Me.Cursor = Cursors.Default
            Else
                Me.Cursor = Cursors.Default
                oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541913, "Elaborazione completata"))

                lbStatus.Text = ""
                ' The sending summary is shown in a plain message in IsBis mode, and in the larger
                ' text box otherwise.
                If strErr <> "" Then
                    If CLN__STD.IsBis Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 130396338095875313, "Risultato invio automatico documenti") & vbCrLf & strErr)
                    Else
                        Me.NTSBigBox(strErr, oApp.Tr(Me, 130420321510940639, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                    End If
                End If
                ' The caller reads bPar5 and strPar3 after the window closes.
                Me.oCallParams.bPar5 = True
                Me.oCallParams.strPar3 = Me.edFileout.Text.Trim
                Me.Close()
            End If


        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' The Finally block restores the cursor even when an exception interrupts the
            ' generation.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Applies the same certified-mail rule as SetStato whenever the sending type changes.
    ''' </summary>
    Public Overridable Sub cbSendTipo_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSendTipo.SelectedValueChanged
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
    ''' Despite its name, this handles ckDaReferente and copies its state straight into the entity's
    ''' bDaReferente flag.
    ''' </summary>
    Public Overridable Sub ckOrgaOrd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckDaReferente.CheckedChanged
        Try
            Me.oCleStwo.bDaReferente = Me.ckDaReferente.Checked

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        Try
            ' The dialog starts from the current selection's font, and the chosen font applies
            ' only to the selected text of the post.
            fdSelectFont.Font = Me.edTestoPost.SelectionFont
            fdSelectFont.ShowApply = True
            If fdSelectFont.ShowDialog() = DialogResult.OK Then
                Me.edTestoPost.SelectionFont = fdSelectFont.Font

            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdColore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdColore.Click
        Try
            cdSelectColor.Color = edTestoPost.SelectionColor
            If cdSelectColor.ShowDialog() = DialogResult.OK Then
                edTestoPost.SelectionColor = cdSelectColor.Color
            End If

            ' Focus goes back to the post box so the user can keep editing there.
            edTestoPost.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub ckPostSoloRuolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPostSoloRuolo.CheckedChanged
        Try
            ' The role field and the "other roles" box can be edited only while posting is limited
            ' to a role, matching when GestisciEventiEntity passes them on.
            Me.ckAltriRuoli.Enabled = Me.ckPostSoloRuolo.Checked
            Me.edPostRuolo.Enabled = Me.ckPostSoloRuolo.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub ckPubblicaPost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPubblicaPost.CheckedChanged
        Try
            ' All post editing controls follow the publish box, and ActivatedFirst calls this
            ' handler once to apply the state restored by Load.
            Me.cmdFont.Enabled = Me.ckPubblicaPost.Checked
            Me.cmdColore.Enabled = Me.ckPubblicaPost.Checked
            Me.edTestoPost.Enabled = Me.ckPubblicaPost.Checked
            Me.ckModificaPost.Enabled = Me.ckPubblicaPost.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub edPostRuolo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edPostRuolo.Validated
        Dim strDesruolo As String = ""
        Dim strErr As String = ""
        Try
            ' Before Init has created the entity there is nothing to validate against, so the
            ' handler returns.
            If oCleStwo Is Nothing Then
                Exit Sub
            Else
                ' When validation fails, the error is shown and both the code and its description
                ' are cleared, so an invalid role is never passed on to the posts.
                If Not oCleStwo.edCodruolo_Validated(edPostRuolo.Text, strDesruolo, strErr) Then
                    oApp.MsgBoxErr(strErr)
                    edPostRuolo.Text = ""
                    lbPostRuolo.Text = ""
                Else
                    lbPostRuolo.Text = strDesruolo
                End If
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
End Class
