''' <summary>
''' Collects the options for building a Word document from a template and hands the work to a
''' CLE__STWO entity, then returns the outcome to the caller through a CLE__CLDP parameter object.
''' Init must run first: it creates the entity and subscribes to its remote events. The Load handler
''' then validates the call parameters, copies them onto the entity and fills the controls. The
''' three protocol options decide what cmdOk passes to the entity before generation starts: no
''' number, a year and number forced by the user, or an automatically advanced number. The
''' bControlBox flag keeps the form open until cmdOk succeeds or cmdAnnulla is pressed. During
''' generation the entity can ask, through GestisciEventiEntity, for a yes or no answer to MAILLIST_
''' events.
''' </summary>
Public Class FRM__STW6
    Inherits SytaVan.FRM__CHIL
    ''' <summary>
    ''' The six Moduli values come only from their field initializers. No code in this class assigns
    ''' them afterwards, and the properties expose them read-only.
    ''' </summary>
    Public ReadOnly Property Moduli() As Integer
        Get
            Return Moduli_P
        End Get
    End Property
    Private Moduli_P As Integer = 1073741823
    Public ReadOnly Property ModuliExt() As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property
    Private ModuliExt_P As Integer = 1073741823
    Public ReadOnly Property ModuliSup() As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property
    Private ModuliSup_P As Integer = 0
    Public ReadOnly Property ModuliSupExt() As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property
    Private ModuliSupExt_P As Integer = 0
    Public ReadOnly Property ModuliPtn() As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property
    Private ModuliPtn_P As Integer = 0
    Public ReadOnly Property ModuliPtnExt() As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property
    Private ModuliPtnExt_P As Integer = 0
    ''' <summary>
    ''' The business entity is created in Init, and Load dereferences it at once, so Init must have
    ''' returned True before the form is shown.
    ''' </summary>
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Carries the caller's input into Load and carries the result back out. bPar5 tells whether
    ''' generation completed, and ctlPar1 to ctlPar4 hold the date, the protocol flag, the year and
    ''' the number.
    ''' </summary>
    Public oCallParams As CLE__CLDP
    Public bSaltaNomeFile As Boolean = False
    ''' <summary>
    ''' While True, FormClosing cancels every close request. It is raised only after Load has
    ''' validated the parameters, so the early Me.Close calls in Load still close the form. It is
    ''' cleared by a successful cmdOk and by cmdAnnulla.
    ''' </summary>
    Public bControlBox As Boolean = False
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Dim strRetValue As String
        Dim i As Integer = 0
        Dim ofrmMsad As FRM__MSAD
        ' Events not thrown for this form are dropped before the base class sees them.
        If (IsMyThrowRemoteEvent() = False) Then Exit Sub
        Call MyBase.GestisciEventiEntity(sender, e)
        Try
            ' A string shorter than 10 characters cannot hold the event tag, so it is ignored.
            If e.TipoEvento.Length < 10 Then Exit Sub
            Dim TabTipoEvento() As String
            ' One event may carry several pipe-separated messages, and each is checked on its own.
            ' If more than one matches, the answer to the last one is what stays in RetValue.
            TabTipoEvento = e.TipoEvento.Split("|"c)
            '21/07/2015 TASK:20150044997 in caso di invio massivo con mail od fax non presenti domanda se inviare o meno LM
            For i = 0 To TabTipoEvento.Length - 1
                ' Padding to 10 characters keeps Substring from failing on short pieces. For
                ' example, "MAILLIST_:No fax for client" matches, and the dialog shows "No fax for
                ' client".
                Select Case TabTipoEvento(i).PadRight(10).Substring(0, 10)
                    Case "MAILLIST_:"
                        If ckSegnala.Checked = True Then
                            ofrmMsad = CType(NTSNewFormModal("FRM__MSAD"), FRM__MSAD)
                            ofrmMsad.Init(oMenu, Nothing, DittaCorrente)
                            ofrmMsad.edMess.Text = TabTipoEvento(i).Substring(10)
                            ofrmMsad.ShowDialog()
                            ' Confirming the dialog maps to "S"; any other way of leaving it maps
                            ' to "N".
                            strRetValue = If(ofrmMsad.bOk, "S", "N")
                            ofrmMsad.Dispose()
                            ofrmMsad = Nothing
                            e.RetValue = strRetValue
                        Else
                            ' With reporting turned off, the entity gets "S" without the user
                            ' being asked.
                            e.RetValue = "S"
                        End If
                End Select
            Next
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False when the entity cannot be created or its own Init fails, and in that case the
    ''' form must not be used. An empty Ditta falls back to the application's company.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = C__LIBE
        Call InitializeComponent()
        ' Read after InitializeComponent, so the form cannot be shrunk below its designed size.
        MinimumSize = Size
        Dim strErrore As String = ""
        Dim oggetto As Object = Nothing
        If NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW6", "BE__STWO", oggetto, strErrore, False, "", "") = False Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErrore & "|"))
            Return False
        End If
        oCleStwo = CType(oggetto, CLE__STWO)
        bRemoting = Menu.Remoting("BN__STW6", strRemoteServer, strRemotePort)
        ' The handler is attached before the entity's own Init, so events raised during that call
        ' already reach this form.
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
        If oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) = False Then Return False
        oCleStwo.oCleComm = oMenu.oCleComm
        Return True
    End Function
    Public Overridable Sub InitControls()
        ' Control setup is bracketed by the begin and end calls, which are closed again after the
        ' Try even if a control fails.
        Me.InitControlsBeginEndInit(Me, False)
        Try
            edDataelab.NTSSetParam(oMenu, oApp.Tr(Me, 129979697295389361, "Data elaboraz./compilazione"), False)
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "Documento da creare"), 256, True)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256, True)
            ckConsentiModifiche.NTSSetParam(oMenu, oApp.Tr(Me, 129979698517623793, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            ckStampa.NTSSetParam(oMenu, oApp.Tr(Me, 129979698676526380, "Stampa il documento su stampante predefinita"), "S", "N")
            ckSegnala.NTSSetParam(oMenu, oApp.Tr(Me, 129979698676526379, "Segnala l'assenza del numero di fax o dell'e-mail nella tabella risorse/contatti"), "S", "N")
            opProt0.NTSSetParam(oMenu, oApp.Tr(Me, 129979699031136814, "Nessuno"), "S")
            opProt1.NTSSetParam(oMenu, oApp.Tr(Me, 129979699045715959, "Forzato a"), "S")
            opProt2.NTSSetParam(oMenu, oApp.Tr(Me, 129979699060422049, "Automatico progressivo"), "S")

            ' Years are limited to 1900–2099 with 4 digits. Numbers are limited to
            ' 1–999999999 with 9 digits.
            edAnno.NTSSetParam(oMenu, oApp.Tr(Me, 129979699523283049, "Anno"), "0", 4, 1900, 2099)
            edAnno1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700080610659, "Anno"), "0", 4, 1900, 2099)
            edNumero.NTSSetParam(oMenu, oApp.Tr(Me, 129979700275647004, "Numero"), "0", 9, 1, 999999999)
            edNumero1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700412015229, "Numero"), "0", 9, 1, 999999999)
            edSerie.NTSSetParam(oMenu, oApp.Tr(Me, 129979700518082659, "Serie"), 10, True)
            edSerie1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700745392329, "Serie"), 10, False)
            ' Runs after every default above, so a script can override any of these settings.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        Me.InitControlsBeginEndInit(Me, True)
    End Sub
    Public Overridable Sub FRM__STW6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The checks run in order: the parameter object must exist, it must carry a company
            ' code, and that code must be readable by the entity. Each failure shows its own
            ' message and closes the form.
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547249809423, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato."))
                Me.Close()
                Exit Sub
            ElseIf oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547346061887, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)."))
                Me.Close()
                Exit Sub
            ElseIf oCleStwo.LeggiDatiDitta(oCallParams.Ditta) = False Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547476846485, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)."))
                Me.Close()
                Exit Sub
            Else
                DittaCorrente = oCallParams.Ditta
            End If
            ' The name of the calling program is mandatory and becomes the entity's PrgParent.
            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)."))
                Me.Close()
                Exit Sub
            Else
                oCleStwo.PrgParent = oCallParams.strPar1
            End If
            ' The rest of the call parameters are copied onto the entity without validation.
            ' Numeric identifiers go through NTSCInt, including the value passed as the string
            ' strParam.
            oCleStwo.strTipork = oCallParams.strPar4
            oCleStwo.lInstidTTprevent = NTSCInt(oCallParams.strPar2)
            oCleStwo.lInstidTTTasks = NTSCInt(oCallParams.strPar3)
            oCleStwo.strMod = oCallParams.strNomProg
            oCleStwo.strDoc = oCallParams.strOpen
            oCleStwo.strProtoca = oCallParams.strPar5
            oCleStwo.lComm = NTSCInt(oCallParams.dPar1)
            oCleStwo.lTask = NTSCInt(oCallParams.dPar2)
            oCleStwo.lProgr = NTSCInt(oCallParams.dPar3)
            oCleStwo.lInstidTTDocumtas = NTSCInt(oCallParams.dPar4)
            oCleStwo.lInstidTTValtask = NTSCInt(oCallParams.dPar5)
            oCleStwo.bGestTabcont = oCallParams.bPar1
            oCleStwo.lInstidTTCampispw = NTSCInt(oCallParams.strParam)


            ' SetStato0 reads strMod, strDoc and strProtoca from the entity, so it must follow the
            ' copies above.
            SetStato0()
            InitControls()
            ' The result starts as not completed, so any close other than a successful cmdOk
            ' reports failure to the caller.
            oCallParams.bPar5 = False
            bControlBox = True
            GctlSetRoules()
            GctlApplicaDefaultValue(False)
            ' In the IsBis case the edit and print options are forced off and hidden, so the user
            ' cannot turn them on.
            If IsBis() = True Then
                ckConsentiModifiche.Checked = False
                ckConsentiModifiche.Visible = False
                ckStampa.Checked = False
                ckStampa.Visible = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub FRM__STW6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Cancelling here also blocks the window's close button, so only cmdOk and cmdAnnulla,
            ' which clear the flag first, can close the form.
            If bControlBox = True Then
                e.Cancel = True
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' Defaults: no protocol; the forced fields hold the current year and number 1. The
    ''' automatic protocol shows the next number for series strProtoca in the current year, as
    ''' given by GetNumProt.
    ''' </summary>
    Public Overridable Sub SetStato0()
        Try
            edModello.Text = oCleStwo.strMod
            edFileout.Text = oCleStwo.strDoc
            edDataelab.Text = Now.ToShortDateString
            opProt0.Checked = True
            edAnno.Enabled = False
            edNumero.Enabled = False
            edAnno.Text = NTSCStr(Now.Year)
            edSerie.Text = oCleStwo.strProtoca
            edNumero.Text = "1"
            edAnno1.Enabled = False
            edAnno1.Text = NTSCStr(Now.Year)
            edSerie1.Text = oCleStwo.strProtoca
            ' Uses the series and year set on the two lines above, so these assignments must keep
            ' this order.
            edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))
            lbStatus.Text = ""
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub opProt0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opProt0.CheckedChanged
        Try
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opProt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opProt1.CheckedChanged
        Try
            If opProt1.Checked = True Then
                GctlSetVisEnab(edAnno, False)
                GctlSetVisEnab(edNumero, False)
            Else
                ' Leaving the forced option locks its fields again and restores the SetStato0
                ' defaults, so values typed earlier never carry over.
                edAnno.Enabled = False
                edNumero.Enabled = False
                edAnno.Text = NTSCStr(Now.Year)
                edSerie.Text = oCleStwo.strProtoca
                edNumero.Text = "1"
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opProt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opProt2.CheckedChanged
        Try
            If opProt2.Checked = True Then
                GctlSetVisEnab(edAnno1, False)
            Else
                ' Leaving the automatic option restores the current year and asks the entity again
                ' for the next number of the default series.
                edAnno1.Enabled = False
                edAnno1.Text = NTSCStr(Now.Year)
                edSerie1.Text = oCleStwo.strProtoca
                edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edAnno1_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edAnno1.ValidatedAndChanged
        Try
            ' A new year has its own sequence, so the proposed number is requested again for the
            ' series shown and the edited year.
            edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim strMsg As String = ""
        Dim strMsgEndProcess As String = ""
        Try
            '*****VALIDAZIONI****'
            Call ValidaLastControl()
            ' The template name is trimmed and lowercased before the test. For example, "
            ' Modello.OTT" yields ".ott", and the Word version check is skipped.
            If Strings.Right(edModello.Text.Trim(), 4).ToLower <> ".ott" Then
                'controllo la versione
                oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""

            ' Forced protocol passes the typed year and number, and automatic passes the shown
            ' year with the number confirmed by AggNumProt. With no protocol, year and number are
            ' sent as zero.
            If opProt1.Checked = True Then
                oCleStwo.bProt = True
                oCleStwo.nAnno = NTSCInt(edAnno.Text)
                oCleStwo.lNumero = NTSCInt(edNumero.Text)
            ElseIf opProt2.Checked = True Then
                oCleStwo.bProt = True
                oCleStwo.nAnno = NTSCInt(edAnno1.Text)
                ' AggNumProt receives the number on screen and returns the one to use. That
                ' returned value is displayed and is what the entity and the caller receive, and
                ' any message it sets is shown as a warning.
                edNumero1.Text = NTSCStr(oCleStwo.AggNumProt(oCleStwo.strProtoca, oCleStwo.nAnno, NTSCInt(edNumero1.Text), strMsg))
                If strMsg <> "" Then oApp.MsgBoxExclamation(strMsg)
                oCleStwo.lNumero = NTSCInt(edNumero1.Text)
            Else
                oCleStwo.bProt = False
                oCleStwo.nAnno = 0
                oCleStwo.lNumero = 0
            End If
            Me.Cursor = Cursors.WaitCursor

            ' The edit option is forced off again here for the IsBis case, whatever state the
            ' checkbox was left in.
            If IsBis() = True Then
                ckConsentiModifiche.Checked = False
            End If
            ' When generation returns False, the form stays open with bControlBox still True, so
            ' the user can change the options and try again.
            If oCleStwo.GeneraFileBnpmdota(ckConsentiModifiche.Checked, ckStampa.Checked, ckSegnala.Checked, NTSCDate(edDataelab.Text), strMsgEndProcess) = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Me.Cursor = Cursors.Default
                oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541914, "Elaborazione completata."))
                lbStatus.Text = ""
                If strMsgEndProcess <> "" Then
                    If IsBis() = True Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 130396338543396741, "Risultato invio automatico documenti") & _
                                        vbCrLf & strMsgEndProcess)
                    Else
                        ' Outside the IsBis case the send results go to the large message box,
                        ' which suits long text.
                        Me.NTSBigBox(strMsgEndProcess, oApp.Tr(Me, 128963538867919132, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                    End If
                End If
            End If
            ' Reached only after a successful generation, so the caller sees bPar5 True together
            ' with the date and protocol data actually used.
            oCallParams.bPar5 = True
            oCallParams.ctlPar1 = NTSCDate(edDataelab.Text)
            oCallParams.ctlPar2 = oCleStwo.bProt
            oCallParams.ctlPar3 = oCleStwo.nAnno
            oCallParams.ctlPar4 = oCleStwo.lNumero
            bControlBox = False
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' The cursor is restored even after an exception. In that case bControlBox is still
            ' True and the form stays open.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            ' Reports cancellation to the caller and lowers the flag so that FormClosing lets this
            ' close through.
            oCallParams.bPar5 = False
            bControlBox = False
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
