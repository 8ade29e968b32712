' Builds and drives an options form for producing Word documents from a template, either one file
' or one file per customer/supplier, with optional automatic sending and creation of CRM
' opportunities and activities. Init must run first: it sets oApp, oMenu and the company, builds
' the designer controls and creates and initializes the entity oCleStwo, which every later method
' uses. InitControls then fills the three combo boxes and sets captions and lengths on the
' editors. SetStato is the single place that recomputes the form state, moving from the file-type
' choice through sending, recipient role, opportunity and CRM activity.
Partial Public Class FRM__STW2
    Inherits FRM__CHIL


    ''' <summary>
    ''' Returns False if the entity cannot be created or its own Init fails, so the caller should
    ''' not show the form in that case. Menu, Param and SharedControls are passed ByRef, but only
    ''' Menu and Param are read here.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean



        ' oApp is taken from the menu, so a valid Menu is required before anything else in this
        ' method runs.
        oMenu = Menu
        oApp = oMenu.App

        Me.oCallParams = Param

        Dim oIstanza As Object
        Dim strErr As String

        ' An empty Ditta means no company was passed, and the form falls back to the application's
        ' current company.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        'Tipo controllo su cui è visualizzato il/i documento/i
        Me.GctlTipoDoc = ""
        ' Creates the designer controls. The next line fixes the minimum size to the size just
        ' designed, so it has to come after this call.
        Me.InitializeComponent()
        Me.MinimumSize = Me.Size

        'Creazione entity
        '----------------------------
        strErr = ""
        ' Loads the entity class by library and class name from the server and network folders. On
        ' failure strErr holds the reason and the method returns False before oCleStwo is
        ' assigned.
        If CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW2", "BE__STWO", oIstanza, strErr, False, "", "") = False Then
            'Errore:
            oApp.MsgBoxErr(oApp.Tr(Me, 128963543588010059, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If
        oCleStwo = oIstanza
        '----------------------------


        Me.bRemoting = Menu.Remoting("BN__STW2", strRemoteServer, strRemotePort)

        ' The handler is attached before the entity's Init, so events the entity raises while it
        ' initializes already reach GestisciEventiEntity.
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
        'Inizializzazione entity
        If oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) = False Then Return False

        ' After the entity is initialized it shares the menu's communication object, so both use
        ' the same instance.
        oCleStwo.oCleComm = oMenu.oCleComm

        Return True

    End Function


    ''' <summary>
    ''' Everything runs between InitControlsBeginEndInit(Me, False) and (Me, True). The closing call
    ''' sits outside the Try, so it still runs when an exception is caught and logged.
    ''' </summary>
    Public Overridable Sub InitControls()


        Dim dt As DataTable
        Dim dt1 As DataTable

        Me.InitControlsBeginEndInit(Me, False)

        Try

            'PER SELEZIONE TIPO FILE DA GENERARE
            '--------------------------------------------

            'datatable
            dt = New DataTable
            ' Each combo is bound to a two-column table: "cod" is the stored value that SetStato
            ' tests, and "val" is the text shown.
            dt.Columns.Add("cod", GetType(System.String))
            dt.Columns.Add("val", GetType(System.String))

            ' "U" gives a single output file and "M" gives one file per customer/supplier.
            ' SetStato treats any value other than "U" as the per-recipient case.
            dt.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
            dt.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})

            ' Marks the added rows as unchanged before the table is bound as a data source.
            dt.AcceptChanges()

            'caricamento combo
            cbTipofile.DataSource = dt
            cbTipofile.ValueMember = "cod"
            cbTipofile.DisplayMember = "val"
            '----------------------------------------------------


            'PER SELEZIONE TIPO SEND
            '-------------------------

            'datatable
            dt1 = New DataTable
            dt1.Columns.Add("cod", GetType(System.String))
            dt1.Columns.Add("val", GetType(System.String))

            ' The code here is a single space, not an empty string, and SetStato compares against
            ' " " for the registry-driven choice.
            dt1.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
            dt1.Rows.Add(New Object() {"S", "E-mail Internet"})
            dt1.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
            dt1.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
            dt1.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
            dt1.Rows.Add(New Object() {"H", "HylaFAX"})


            dt1.AcceptChanges()

            'caricamento combo
            cbSendTipo.DataSource = dt1
            cbSendTipo.ValueMember = "cod"
            cbSendTipo.DisplayMember = "val"
            '----------------------------------------------------


            'PER SELEZIONE TIPO Invio_A
            '-------------------------

            Dim dtInviaA As DataTable
            'datatable
            dtInviaA = New DataTable
            dtInviaA.Columns.Add("cod", GetType(System.String))
            dtInviaA.Columns.Add("val", GetType(System.String))


            ' "E" and "O" are the two stored codes for the send-to mode. This combo is switched
            ' off in SetStato whenever automatic sending is off.
            dtInviaA.Rows.Add(New Object() {"E", "Invia anche a"})
            dtInviaA.Rows.Add(New Object() {"O", "Invia solo a"})

            dtInviaA.AcceptChanges()

            'caricamento combo
            cbInviaA.DataSource = dtInviaA
            cbInviaA.ValueMember = "cod"
            cbInviaA.DisplayMember = "val"
            '----------------------------------------------------


            cbTipofile.NTSSetParam(oApp.Tr(Me, 128963543940992363, "Tipo di file da generare"))       'Lunghezza max=1
            ' The check boxes are given "S" and "N" as their checked and unchecked values. The
            ' numbers on the editors are maximum lengths.
            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963543763485547, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963543825675435, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963543878958731, "Modello di word da utilizzare"), 256)

            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963543965212043, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
            edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963544011463819, "Oggetto invio automatico"), 500)
            cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963544048965259, "Tipo di invio automatico"))
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963544079434855, "Invia automaticamente tramite"), "S", "N")

            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963544107247889, "Data elaborazione"), False)


            ' NTSSetParamTabe attaches a table lookup to the editor. The trailing comment names
            ' the lookup as articles.
            edOp_Codart.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544140998537, "Articolo"), 1, True)    '1 = articoli
            edOp_Oggetto.NTSSetParam(oMenu, oApp.Tr(Me, 128963544179280522, "Oggetto"), 255, False)


            'Opportunità
            ckGeneraOpportun.NTSSetParam(oMenu, oApp.Tr(Me, 128963544213031170, "Genera nuova Opportunità"), "S", "N")
            edOp_Codcamp.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544243031746, "Campagna commerciale"), 74)  'gsta_cam - Tipocampagne
            edOp_Opinc.NTSSetParam(oMenu, oApp.Tr(Me, 128963544275844876, "Operatore incaricato"), 20, False)
            edOp_Codperv.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544307251729, "Modalità di acquisizione"), 223)  'gsta_pve - Tipoprovenienze
            edOp_Codtopp.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544337877317, "Tipo opportunità"), 280) 'gsta_top - Tipoopportunita

            ' The time editor accepts values from 01/01/1900 to 31/12/2099. SetStato resets the
            ' planned date to the same lower bound when no CRM activity is wanted.
            edCa_Oraprev.NTSSetParam(oMenu, oApp.Tr(Me, 128963544368659158, "Data/ora previste"), False, "M", CLN__STD.NTSCDate(CLN__STD.IntSetDate("01/01/1900")), CLN__STD.NTSCDate(CLN__STD.IntSetDate("31/12/2099")))     'ora
            edCa_Dataprev.NTSSetParam(oMenu, oApp.Tr(Me, 128963544409441191, "Data/ora previste"), False)     'Datalog
            edCa_Codtaco.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544436160454, "Tipo attività/contatto"), 268)    'gsta_tco - Tipoattivita
            edCa_Oggetto.NTSSetParam(oMenu, oApp.Tr(Me, 128963544462254705, "Oggetto"), 255, False)     '255 per gestire il lanci della fase in gw
            edCa_Opincpr.NTSSetParam(oMenu, oApp.Tr(Me, 128963544489755233, "Operatore incaricato"), 20, False)      'Operatore


            'Attività CRM da eseguire
            ckGeneraCract.NTSSetParam(oMenu, oApp.Tr(Me, 128963544517568267, "Genera Attività da eseguire"), "S", "N")
            ckScriviCract.NTSSetParam(oMenu, oApp.Tr(Me, 128963544542568747, "Genera attività CRM per i documenti inviati automaticamente"), "S", "N")
            ' These calls set captions again, this time with "&" access keys, on check boxes
            ' already configured above.
            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963544571944311, "C&onsenti di apportare modifiche al documento di Word creato"), "S", "N")
            ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963544596944791, "In&via anche agli agenti per conoscenza"), "S", "N")
            ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963544624757825, "Ri&cevi messaggio di conferma spedizione dal sistema"), "S", "N")
            ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963544651320835, "&Invia automaticamente tramite"), "S", "N")
            ckRuoloDest.NTSSetParam(oMenu, oApp.Tr(Me, 128963544676790074, "Seleziona Ruolo del Destinatario"), "S", "N")
            edCodruolo.NTSSetParamTabe(oMenu, oApp.Tr(Me, 130420321190782340, "Ruolo aziendale"), 249, True)
            ckDestconruolo.NTSSetParam(oMenu, oApp.Tr(Me, 128963544740697551, "Considera solo i destinatari (clienti/fornitori) che hanno un soggetto con quel ruolo"), "S", "N")
            ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318741547915, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
            ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319164519372, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")

            cbInviaA.NTSSetParam(oApp.Tr(Me, 130494741907192661, "Invia A"))
            edInviaA.NTSSetParam(oMenu, oApp.Tr(Me, 130494741907202668, "Invia A"), 0)

            ' Forces the zoom button to show on the template and output-file editors and on both
            ' operator editors.
            Me.edModello.NTSForzaVisZoom = True
            Me.edFileout.NTSForzaVisZoom = True
            Me.edOp_Opinc.NTSForzaVisZoom = True
            Me.edCa_Opincpr.NTSForzaVisZoom = True

            ' The script hook runs after all standard settings, so a script can change any of
            ' them.
            Me.NTSScriptExec("InitControls", Me, Nothing)

        Catch ex As Exception
            ' Errors are logged and reported through GestError and are not passed on to the
            ' caller.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        Me.InitControlsBeginEndInit(Me, True)

    End Sub

    ''' <summary>
    ''' Runs through the sections in a fixed order: the file-type section first, then sending, role,
    ''' opportunity and CRM activity. The file-type branch can uncheck ckSend before the sending
    ''' section reads it.
    ''' </summary>
    Public Overridable Sub SetStato()


        Try


            'per i multipli possiamo vedere solo la destinazione e non il nome file
            If cbTipofile.SelectedValue <> "U" Then

                lbDescPerc.Text = oApp.Tr(Me, 130421138407263847, "Destinazione")

                ' With several output files only the destination folder is shown. It is derived
                ' from the template path, and the file name is kept in the entity.
                If edModello.Text.Trim <> "" Then
                    Me.oCleStwo.strPathFile = Me.oCleStwo.GetPathDaGenerare(edModello.Text)     'percorso
                    Me.oCleStwo.strNomeFile = Me.oCleStwo.GetNomeDaFile(edModello.Text)      'nome file

                    edFileout.Text = Me.oCleStwo.strPathFile
                Else
                    ' A single space, not "", marks that there is no destination. Later tests trim
                    ' it back to empty.
                    edFileout.Text = " "
                End If


                ckModifWordAfter.Checked = False
                ckModifWordAfter.Enabled = False

                ' Automatic sending is offered only in per-recipient mode. The single-file branch
                ' below clears and disables ckSend, which sends the sending section to its Else
                ' branch.
                Me.GctlSetVisEnab(ckSend, False)


            Else


                lbDescPerc.Text = oApp.Tr(Me, 130421138510234574, "Nome del file")

                'SE è STATO scelto un modello E IL NOME DEL FILEOUT è DIVERSO (in caso di modifica, ad esempio) ALLORA AGGIORNO IL NOME DEL FILE 
                If (edFileout.Text.Trim = "" Or (Me.oCleStwo.GetNomeDaFile(edFileout.Text.Trim) <> Me.oCleStwo.GetNomeDaFile(edModello.Text))) And edModello.Text.Trim <> "" Then
                    Me.oCleStwo.strPathFile = Me.oCleStwo.GetPathDaGenerare(edModello.Text)     'percorso
                    Me.oCleStwo.strNomeFile = Me.oCleStwo.GetNomeDaFile(edModello.Text)      'nome file
                    edFileout.Text = Me.oCleStwo.strPathFile + Me.oCleStwo.strNomeFile + Me.oCleStwo.RitornaExt(edModello.Text)
                End If


                Me.GctlSetVisEnab(edFileout, False)

                ' GctlSetVisEnab decides the enabled state. The next test reads that result and
                ' ticks "modify after" only when the control ended up enabled.
                Me.GctlSetVisEnab(ckModifWordAfter, False)
                If Me.ckModifWordAfter.Enabled Then
                    ckModifWordAfter.Checked = True
                End If
                ckSend.Checked = False
                ckSend.Enabled = False

            End If


            'Invio automatico
            '-------------------

            If ckSend.Checked = True Then

                Me.GctlSetVisEnab(cbSendTipo, False)
                Me.GctlSetVisEnab(edOggettoInvio, False)
                Me.GctlSetVisEnab(ckRicConferm, False)
                Me.GctlSetVisEnab(ckAncheAgenti, False)


                Me.GctlSetVisEnab(ckConsentiMod, False)


                Me.GctlSetVisEnab(ckConvPdf, False)

                ' The PEC option is offered only for the registry-driven choice (" ") or Internet
                ' e-mail ("S"). For every fax choice it stays disabled.
                If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
                    Me.GctlSetVisEnab(ckPec, False)
                Else
                    ckPec.Enabled = False
                End If

                AbilitaFunzioniInvioDocumentoSingolo()

            Else

                cbSendTipo.Enabled = False
                ' Turning sending off also clears the subject, so a stale subject is not kept for
                ' a later send.
                edOggettoInvio.Text = ""
                edOggettoInvio.Enabled = False
                ckRicConferm.Enabled = False
                ckAncheAgenti.Enabled = False
                ckConsentiMod.Enabled = False
                ckConvPdf.Enabled = False
                ckPec.Enabled = False

                ' cbInviaA and edInviaA are enabled only by AbilitaFunzioniInvioDocumentoSingolo.
                cbInviaA.Enabled = False
                edInviaA.Enabled = False

            End If

            'Ruolo destinatario
            '----------------
            If ckRuoloDest.Checked Then

                Me.GctlSetVisEnab(lbCodRuolo, False)
                Me.GctlSetVisEnab(edCodruolo, False)

                Me.GctlSetVisEnab(lbDesruolo, False)
                Me.GctlSetVisEnab(ckDestconruolo, False)

            Else

                ' Without a recipient role, the role code and description are cleared, and the
                ' "only recipients with that role" filter is unticked.
                edCodruolo.Text = ""
                lbDesruolo.Text = ""

                lbCodRuolo.Enabled = False
                edCodruolo.Enabled = False
                lbDesruolo.Enabled = False

                ckDestconruolo.Checked = False
                ckDestconruolo.Enabled = False


            End If

            'Opportunità
            '---------------
            If ckGeneraOpportun.Checked Then

                Me.GctlSetVisEnab(lbOp_Oggetto, False)
                Me.GctlSetVisEnab(edOp_Oggetto, False)
                Me.GctlSetVisEnab(lbOp_Codart, False)
                Me.GctlSetVisEnab(edOp_Codart, False)
                Me.GctlSetVisEnab(lbOp_Descodart, False)

                Me.GctlSetVisEnab(lbOp_Opinc, False)
                Me.GctlSetVisEnab(edOp_Opinc, False)
                Me.GctlSetVisEnab(lbOp_Codtopp, False)
                Me.GctlSetVisEnab(edOp_Codtopp, False)
                Me.GctlSetVisEnab(lbOp_Descodtopp, False)

                Me.GctlSetVisEnab(lbOp_Codperv, False)
                Me.GctlSetVisEnab(edOp_Codperv, False)
                Me.GctlSetVisEnab(lbOp_Descodperv, False)

                Me.GctlSetVisEnab(lbOp_Codcamp, False)
                Me.GctlSetVisEnab(edOp_Codcamp, False)
                Me.GctlSetVisEnab(lbOp_Descodcamp, False)

                ' Both branches put the current user's name into the assigned operator, so the
                ' field is never left empty.
                edOp_Opinc.Text = oApp.User.Nome

            Else

                ' In the reset state, text fields get a single space and table codes get "0", the
                ' values stored when no opportunity is generated.
                edOp_Oggetto.Text = " "
                edOp_Codart.Text = ""
                lbOp_Descodart.Text = ""

                edOp_Opinc.Text = oApp.User.Nome
                edOp_Codtopp.Text = "0"
                lbOp_Descodtopp.Text = ""

                edOp_Codperv.Text = "0"
                lbOp_Descodperv.Text = ""

                edOp_Codcamp.Text = "0"
                lbOp_Descodcamp.Text = ""

                lbOp_Oggetto.Enabled = False
                edOp_Oggetto.Enabled = False
                lbOp_Codart.Enabled = False
                edOp_Codart.Enabled = False
                lbOp_Descodart.Enabled = False

                lbOp_Opinc.Enabled = False
                edOp_Opinc.Enabled = False
                lbOp_Codtopp.Enabled = False
                edOp_Codtopp.Enabled = False
                lbOp_Descodtopp.Enabled = False

                lbOp_Codperv.Enabled = False
                edOp_Codperv.Enabled = False
                lbOp_Descodperv.Enabled = False

                lbOp_Codcamp.Enabled = False
                edOp_Codcamp.Enabled = False
                lbOp_Descodcamp.Enabled = False

            End If

            'Attività CRM da eseguire
            '--------------------------
            If ckGeneraCract.Checked Then

                Me.GctlSetVisEnab(lbCa_Codtaco, False)
                Me.GctlSetVisEnab(edCa_Codtaco, False)
                Me.GctlSetVisEnab(lbCa_Descodtaco, False)
                Me.GctlSetVisEnab(lbCa_Oggetto, False)
                Me.GctlSetVisEnab(edCa_Oggetto, False)

                Me.GctlSetVisEnab(lbCa_Opincpr, False)
                Me.GctlSetVisEnab(edCa_Opincpr, False)
                Me.GctlSetVisEnab(lbCa_Dataprev, False)
                Me.GctlSetVisEnab(edCa_Dataprev, False)
                Me.GctlSetVisEnab(lbBarra, False)
                Me.GctlSetVisEnab(edCa_Oraprev, False)


                ' When an activity is wanted, the planned date and time start from the current
                ' moment in short local formats.
                edCa_Opincpr.Text = oApp.User.Nome
                edCa_Dataprev.Text = Date.Now.ToShortDateString
                edCa_Oraprev.Text = Date.Now.ToShortTimeString


            Else

                edCa_Codtaco.Text = "0"
                lbCa_Descodtaco.Text = ""

                edCa_Oggetto.Text = " "
                edCa_Opincpr.Text = oApp.User.Nome
                ' Without an activity, the date goes back to 01/01/1900, the lower bound set for
                ' the editor in InitControls, and the time goes back to midnight.
                edCa_Dataprev.Text = CLN__STD.IntSetDate("01/01/1900")
                edCa_Oraprev.Text = "00.00.00"

                lbCa_Codtaco.Enabled = False
                edCa_Codtaco.Enabled = False
                lbCa_Descodtaco.Enabled = False
                lbCa_Oggetto.Enabled = False
                edCa_Oggetto.Enabled = False
                lbCa_Opincpr.Enabled = False
                edCa_Opincpr.Enabled = False
                lbCa_Dataprev.Enabled = False
                edCa_Dataprev.Enabled = False
                lbBarra.Enabled = False
                edCa_Oraprev.Enabled = False

            End If

        Catch ex As Exception
            ' As in InitControls, any failure while computing the state is logged and reported
            ' here, and the form stays as far as the run got.
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try


    End Sub

End Class
