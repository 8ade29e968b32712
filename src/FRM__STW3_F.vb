' Collects the options for generating document files from templates for records chosen by a
' calling program, then runs the generation through an entity object held in oCleStwo. Init must
' run before the form is shown: it creates the entity, hooks its RemoteEvent to
' GestisciEventiEntity and initialises it. Load then checks the call parameters in oCallParams,
' copies them into the entity, fills the controls and calls SetStato. SetStato runs again whenever
' the file type, template or send option changes, and builds the suggested output path and name
' into oCleStwo.strPathFile, oCleStwo.strNomeFile and edFileout. cmdProcedi_Click passes the
' chosen options to GeneraFileBnorconf and reports the outcome back to the caller through
' oCallParams.bPar5 and strPar3.
Partial Class FRM__STW3_F

    ''' <summary>
    ''' Backing fields for the six read-only Moduli properties below. No code in this file assigns
    ''' them after initialisation, so the properties return these starting values.
    ''' </summary>
    Private Moduli_P As Integer = 1073741823
    Private ModuliExt_P As Integer = 1073741823
    Private ModuliSup_P As Integer = 0
    Private ModuliSupExt_P As Integer = 0
    Private ModuliPtn_P As Integer = 0
    Private ModuliPtnExt_P As Integer = 0
    'Dichiarazione variabili pubbliche usate per gestione stampe
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Parameter object supplied by the caller. Load reads Ditta, strPar1 to strPar5, bPar1, bPar2,
    ''' dPar1, dPar2 and ctlPar1 from it. cmdProcedi_Click writes bPar5 and strPar3 back so the
    ''' caller can read the result.
    ''' </summary>
    Public oCallParams As CLE__CLDP
    ''' <summary>
    ''' When True, SetStato leaves the file name alone and only refreshes the send controls.
    ''' ckSend_CheckedChanged sets it in single-file mode and clears it in its Finally block.
    ''' </summary>
    Public bSaltaNomeFile As Boolean = False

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
  ''' Handles RemoteEvent from the entity and ignores events not thrown for this form. TipoEvento
  ''' may carry several messages separated by "|", and each message starts with a 10-character tag.
  ''' For example, "PRINTWORD:12|SENDDOC__:x" yields two items, and the first shows "Elaborazione
  ''' record 12".
  ''' </summary>
  Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
    Dim indice As Integer
    Dim strTipoEvento As String
    Dim vRighe() As String

    If Not Me.IsMyThrowRemoteEvent() Then
      Exit Sub
    End If

    MyBase.GestisciEventiEntity(sender, e)

    Try
    vRighe = e.TipoEvento.Split("|"c)

    For indice = 0 To vRighe.Length - 1
      ' PadRight(10) keeps Substring(0, 10) from throwing on items shorter than ten characters.
      ' Such items match no Case and are skipped, so Substring(10) in a matched branch always has
      ' enough characters.
      strTipoEvento = vRighe(indice).PadRight(10).Substring(0, 10)
      Select Case strTipoEvento
            Case "PRINTWORD:"
                Me.lbStatus.Text = oApp.Tr(Me, 128963546311508960, "Elaborazione record ") & vRighe(indice).Substring(10)
                ' Repaints at once so each status message is visible as it arrives.
                Me.Refresh()
            Case "SENDDOC__:"
                Me.lbStatus.Text = oApp.Tr(Me, 128843405735928180, "Invio documento ") & vRighe(indice).Substring(10)
                Me.Refresh()
            ' Opens the e-mail child form with the entity's dttWmai table as ctlPar1 and all five
            ' boolean parameters set to True. What those flags mean is decided by the child form.
            Case "APRIWMAI_:"
                Dim oPar As New CLE__CLDP
                oPar.ctlPar1 = oCleStwo.dttWmai
                    oPar.bPar1 = True
                    oPar.bPar2 = True
                    oPar.bPar3 = True
                    oPar.bPar4 = True
                    oPar.bPar5 = True
                oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316834191958, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oPar, "", True, True)
        End Select
    Next

    Catch ex As Exception
      ' The Try wraps the whole loop, so an error on one item also stops the items after it in the
      ' same event.
      CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

    ''' <summary>
    ''' Returns False if the entity cannot be created or its own Init fails. The company code comes
    ''' from Ditta when one is given, otherwise from the application default; Load later overrides
    ''' it with the code passed in the call parameters.
    ''' </summary>
    Public Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As SytaVan.CLE__EVNT = Nothing) As Boolean
        Dim oEnt As Object = Nothing
        Dim ErrMsg As String = ""

        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param

        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        GctlTipoDoc = ""

        Me.InitializeComponent()

        ' The designer size becomes the minimum, so the layout cannot be shrunk below it.
        Me.MinimumSize = Me.Size

    ' NTSIstanziaDll returns the entity through oEnt. On failure, ErrMsg is shown between pipe
    ' characters and the form reports failure.
    If Not CLN__STD.NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW3", "BE__STWO", oEnt, ErrMsg) Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" + ControlChars.CrLf + "|" + ErrMsg + "|"))
      Return False
    End If
    Me.oCleStwo = oEnt

    ' Remoting decides whether the entity runs remotely and fills in the server and port that are
    ' passed to the entity's Init.
    Me.bRemoting = Menu.Remoting("BN__STW3", Me.strRemoteServer, Me.strRemotePort)

    ' The handler is attached before the entity's Init, so events raised during initialisation
    ' already reach this form.
    AddHandler oCleStwo.RemoteEvent, AddressOf Me.GestisciEventiEntity
    If Not oCleStwo.Init(oApp, NTSScript, Me.bRemoting, Me.strRemoteServer, Me.strRemotePort) Then
      Return False
    End If
    ' The menu's communication object is handed to the entity only after its Init has succeeded.
    oCleStwo.oCleComm = oMenu.oCleComm

    Return True

  End Function


  ''' <summary>
  ''' Fills the two combo boxes from in-memory tables ("cod" is the stored value, "val" the caption)
  ''' and sets each control's caption and options. InitControlsBeginEndInit(False/True) brackets the
  ''' work and still runs at the end when an exception has been caught.
  ''' </summary>
  Public Overridable Sub InitControls()
    Me.InitControlsBeginEndInit(Me, False)
    Try

        Dim dtTipoFile As New DataTable

        dtTipoFile.Columns.Add("cod", GetType(String))
        dtTipoFile.Columns.Add("val", GetType(String))
        ' "U" is single-file mode and "M" is one file per customer/supplier. SetStato and Zoom
        ' test only for "U", so any other value behaves as per-record mode.
        dtTipoFile.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
        dtTipoFile.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})
        dtTipoFile.AcceptChanges()
        cbTipofile.DataSource = dtTipoFile
        cbTipofile.ValueMember = "cod"
        cbTipofile.DisplayMember = "val"

        Dim dtInvioTipo As New DataTable

        dtInvioTipo.Columns.Add("cod", GetType(String))
        dtInvioTipo.Columns.Add("val", GetType(String))
        ' A single space as the code means the send method is taken from each customer/supplier's
        ' master data.
        dtInvioTipo.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
        dtInvioTipo.Rows.Add(New Object() {"S", "E-mail Internet"})
        dtInvioTipo.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
        dtInvioTipo.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
        dtInvioTipo.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
        dtInvioTipo.Rows.Add(New Object() {"H", "HylaFAX"})
        dtInvioTipo.AcceptChanges()
        cbSendTipo.DataSource = dtInvioTipo
        cbSendTipo.ValueMember = "cod"
        cbSendTipo.DisplayMember = "val"

        cbTipofile.NTSSetParam(oApp.Tr(Me, 128963546613702262, "Tipo di file da generare"))
        ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963546652765512, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
        edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "File da creare"), 256)
        edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256)
        ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963546750736143, "Invia anche agli agenti per conoscenza"), "S", "N")
        ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963546779330442, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
        edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963546820581234, "Oggetto invio automatico"), 500)
        cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963546848394268, "Tipo di invio automatico"))
        ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963546873707254, "Invia automaticamente tramite"), "S", "N")
        edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963546909801697, "Data elaborazione"), False)
        ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 130420318871548747, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
        ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 130420319277645096, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")

        ' Both path fields force zoom display; their zoom is served by Zoom, which opens file or
        ' folder dialogs.
        edModello.NTSForzaVisZoom = True
        edFileout.NTSForzaVisZoom = True
        ' The script hook runs after every control has its data source and parameters.
        NTSScriptExec("InitControls", Me, Nothing)

    Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
        Me.InitControlsBeginEndInit(Me, True)
    End Sub


    ''' <summary>
    ''' Has two parts. Unless bSaltaNomeFile is set, it rebuilds the suggested name from the
    ''' template and the first row of the entity's data. It then enables or disables the send
    ''' options according to ckSend. An empty template, or no data, leaves edFileout holding a
    ''' single space.
    ''' </summary>
    Public Overridable Sub SetStato()
        Dim dt As New DataTable

        Try
            If bSaltaNomeFile = False Then
                ' The delivery-document caller is handled apart and only in single-file mode. In per-record
                ' mode its fields are left unchanged.
                If oCleStwo.strPrgParent = "BNPABOLL" Then
                    ' For the delivery-document caller only single-file mode builds a name; in any
                    ' other mode nothing here changes.
                    If cbTipofile.SelectedValue = "U" Then
                        If edModello.Text.Trim() <> "" Then
                            oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                            oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                            ' GetDatiParc fills dt, and only row 0 is used for the name.
                            If oCleStwo.GetDatiParc(dt) = True Then
                                ' When NomeDocWordNumero is on, the template's base name gets the
                                ' number padded to 9 digits plus the trimmed series. For example,
                                ' number 42 with series "A" appends "000000042A". Otherwise it
                                ' appends the date as yyyyMMdd, the database name, the number, the
                                ' series and the account padded to 9 digits.
                                If oMenu.GetSettingBus("BSPABOLL", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0") Then
                                    oCleStwo.strNomeFile &= CLN__STD.NTSCInt(dt.Rows(0)("tm_numdoc")).ToString("000000000") & CLN__STD.NTSCStr(dt.Rows(0)("tm_serie")).Trim
                                Else
                                    oCleStwo.strNomeFile &= Now.Year.ToString & Now.Month.ToString("00") & Now.Day.ToString("00") & oApp.Db.Nome & _
                                    CLN__STD.NTSCInt(dt.Rows(0)("tm_numdoc")).ToString & CLN__STD.NTSCStr(dt.Rows(0)("tm_serie")) _
                                    & CLN__STD.NTSCInt(dt.Rows(0)("tm_conto")).ToString("000000000")
                                End If
                                ' Path plus name with no extension; single-file mode for other
                                ' callers (further down) adds the template's extension.
                                edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If
                    End If
                Else
                    ' Cleared first so a name from a previous run cannot carry into the branches
                    ' below.
                    oCleStwo.strNomeFile = ""
                    ' Per-record mode: edFileout shows only the destination folder. The name built
                    ' here replaces the template's base name (plain assignment) instead of
                    ' extending it.
                    If cbTipofile.SelectedValue <> "U" Then
                        lbDescPerc.Text = oApp.Tr(Me, 130421139729789239, "Destinazione")
                        If edModello.Text.Trim() <> "" Then
                            oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                            oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                            If oCleStwo.GetDatiOrd(dt) = True Then
                                ' Numeric naming is used if either the order setting or the offer
                                ' setting is on.
                                If CBool(oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) _
                                    Or CBool(oMenu.GetSettingBus("BSCRGSOF", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Then
                                    If oCleStwo.strPrgParent = "BNCRGSOF" Then
                                        ' For BNCRGSOF, the number and the version are each padded
                                        ' to 9 digits, and the series is added unless it is a
                                        ' single space. For example, number 15, version 2 and
                                        ' series " " give "000000015000000002".
                                        oCleStwo.strNomeFile = CLN__STD.NTSCStr(dt.Rows(0)("td_numord")).PadLeft(9, "0") & _
                                        CLN__STD.NTSCStr(dt.Rows(0)("td_vers")).PadLeft(9, "0") & _
                                        CLN__STD.NTSCStr(IIf(CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) = " ", "", CLN__STD.NTSCStr(dt.Rows(0)("td_serie"))))
                                    Else
                                        ' For other callers, year, number and series are joined
                                        ' without padding; a series of one space is dropped.
                                        oCleStwo.strNomeFile = CLN__STD.NTSCInt(dt.Rows(0)("td_anno")) & _
                                        CLN__STD.NTSCInt(dt.Rows(0)("td_numord")) & _
                                        CLN__STD.NTSCStr(IIf(CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) = " ", "", CLN__STD.NTSCStr(dt.Rows(0)("td_serie"))))
                                    End If
                                Else
                                    If oCleStwo.strPrgParent = "BNCRGSOF" Then
                                        ' Date as yyyyMMdd, then database name, number, version,
                                        ' series and the lead code left-padded with zeros to 7
                                        ' characters. For example, lead "123" becomes "0000123".
                                        oCleStwo.strNomeFile = Year(Now) & Microsoft.VisualBasic.Right("00" & Month(Now), 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & oApp.Db.Nome & _
                                                                CLN__STD.NTSCStr(dt.Rows(0)("td_numord")) & CLN__STD.NTSCStr(dt.Rows(0)("td_vers")) & _
                                                                CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) & _
                                                                "".PadLeft(7 - Len(CLN__STD.NTSCStr(dt.Rows(0)("td_codlead"))), "0") & CLN__STD.NTSCStr(dt.Rows(0)("td_codlead"))
                                    Else
                                        If oCleStwo.strPrgParent = "BNPASTSS" Then
                                            ' BNPASTSS supplies its own file name in strPar4, and
                                            ' it is used unchanged.
                                            oCleStwo.strNomeFile = oCallParams.strPar4
                                        Else
                                            oCleStwo.strNomeFile = Now.Year & Now.Month.ToString.PadLeft(2, "0") & Now.Day.ToString.PadLeft(2, "0") & _
                                                                        DittaCorrente & _
                                                                        CLN__STD.NTSCInt(dt.Rows(0)("td_anno")) & _
                                                                        CLN__STD.NTSCInt(dt.Rows(0)("td_numord")) & _
                                                                        CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) & _
                                                                        CLN__STD.NTSCStr(dt.Rows(0)("td_conto"))
                                        End If
                                    End If
                                End If
                                ' Only the folder is shown, because each record gets its own file.
                                edFileout.Text = oCleStwo.strPathFile
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If

                        ' Per-record output cannot be opened for editing afterwards, so that
                        ' option is unchecked and disabled.
                        ckModifWordAfter.Checked = False
                        ckModifWordAfter.Enabled = False

                        GctlSetVisEnab(ckSend, False)
                    Else
                        ' Single-file mode: the name is appended to the template's base name (&=),
                        ' and edFileout shows the full file path.
                        lbDescPerc.Text = oApp.Tr(Me, 130421139822134762, "Nome del file")
                        If edModello.Text.Trim() <> "" Then
                            oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                            oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                            If oCleStwo.GetDatiOrd(dt) = True Then
                                If CBool(oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) _
                                    Or CBool(oMenu.GetSettingBus("BSCRGSOF", "OPZIONI", ".", "NomeDocWordNumero", "0", " ", "0")) Then

                                    ' These two callers append only the date as yyyyMMdd,
                                    ' whichever naming setting is on.
                                    If oCleStwo.strPrgParent = "BNCVGESC" Or oCleStwo.strPrgParent = "BNCSGSCO" Then
                                        oCleStwo.strNomeFile &= Year(Now) & Microsoft.VisualBasic.Right("00" & Month(Now), 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2)
                                    Else
                                        If oCleStwo.strPrgParent = "BNCRGSOF" Then
                                            oCleStwo.strNomeFile &= CLN__STD.NTSCStr(dt.Rows(0)("td_numord")).PadLeft(9, "0") & _
                                            CLN__STD.NTSCStr(dt.Rows(0)("td_vers")).PadLeft(9, "0") & _
                                            CLN__STD.NTSCStr(IIf(CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) = " ", "", CLN__STD.NTSCStr(dt.Rows(0)("td_serie"))))
                                        Else
                                            oCleStwo.strNomeFile &= CLN__STD.NTSCInt(dt.Rows(0)("td_anno")) & _
                                            CLN__STD.NTSCInt(dt.Rows(0)("td_numord")) & _
                                            CLN__STD.NTSCStr(IIf(CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) = " ", "", CLN__STD.NTSCStr(dt.Rows(0)("td_serie"))))
                                        End If
                                    End If

                                Else
                                    If oCleStwo.strPrgParent = "BNCVGESC" Or oCleStwo.strPrgParent = "BNCSGSCO" Then
                                        oCleStwo.strNomeFile &= Year(Now) & Microsoft.VisualBasic.Right("00" & Month(Now), 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2)
                                    Else
                                        If oCleStwo.strPrgParent = "BNCRGSOF" Then
                                            oCleStwo.strNomeFile &= Year(Now) & Microsoft.VisualBasic.Right("00" & Month(Now), 2) & Microsoft.VisualBasic.Right("00" & Now.Day, 2) & oApp.Db.Nome & _
                                                                    CLN__STD.NTSCStr(dt.Rows(0)("td_numord")) & CLN__STD.NTSCStr(dt.Rows(0)("td_vers")) & _
                                                                    CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) & _
                                                                    "".PadLeft(7 - Len(CLN__STD.NTSCStr(dt.Rows(0)("td_codlead"))), "0") & CLN__STD.NTSCStr(dt.Rows(0)("td_codlead"))
                                        Else
                                            If oCleStwo.strPrgParent = "BNPASTSS" Then
                                                oCleStwo.strNomeFile = oCallParams.strPar4
                                            Else
                                                oCleStwo.strNomeFile &= Now.Year & Now.Month.ToString.PadLeft(2, "0") & Now.Day.ToString.PadLeft(2, "0") & _
                                                                        DittaCorrente & _
                                                                        CLN__STD.NTSCInt(dt.Rows(0)("td_anno")) & _
                                                                        CLN__STD.NTSCInt(dt.Rows(0)("td_numord")) & _
                                                                        CLN__STD.NTSCStr(dt.Rows(0)("td_serie")) & _
                                                                        CLN__STD.NTSCStr(dt.Rows(0)("td_conto"))
                                            End If
                                        End If
                                    End If

                                End If
                                ' The extension comes from the template through RitornaExt, so the
                                ' output type follows the chosen template.
                                edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                            Else
                                edFileout.Text = " "
                            End If
                        Else
                            edFileout.Text = " "
                        End If

                        GctlSetVisEnab(edFileout, False)
                        GctlSetVisEnab(ckModifWordAfter, False)

                        ' Editing afterwards starts checked only if GctlSetVisEnab left the box
                        ' enabled.
                        If ckModifWordAfter.Enabled Then
                            ckModifWordAfter.Checked = True
                        End If

                        ' In single-file mode, automatic sending stays available only for BNORGSOR
                        ' and BNCRGSOF. This test uppercases strPar1, while the other caller tests
                        ' compare strPrgParent exactly.
                        If Not oCallParams.strPar1.ToUpper = "BNORGSOR" And Not oCallParams.strPar1.ToUpper = "BNCRGSOF" Then
                            ckSend.Checked = False
                            ckSend.Enabled = False
                        End If

                    End If
                End If
            End If

            ' With sending on, each send option's state is left to GctlSetVisEnab. With sending
            ' off, all of them are disabled and the subject is cleared, so no stale subject stays
            ' behind.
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
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    ''' <summary>
    ''' Acts on the focused control: the template field opens a file dialog, the output field opens
    ''' a folder dialog, and any other control gets the standard zoom. If no control has focus, o is
    ''' Nothing and o.Name raises an exception, which the Catch reports.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim o As Control = Nothing

        Try
            o = NTSFindControlFocused(Me)


            If o.Name = edModello.Name Then

                ' The dialog opens in the folder that GetPathModello derives from the current
                ' template text.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            ElseIf o.Name = edFileout.Name Then
                FolderBrowserDialog1.ShowNewFolderButton = True
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                FolderBrowserDialog1.oMenu = oMenu
                If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath.Trim()
                    ' A trailing backslash is added so a file name can be appended directly. For
                    ' example, "Out" becomes "Out\".
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then edFileout.Text &= "\"
                    ' In single-file mode, the name from the last SetStato plus the template's
                    ' extension is added after the folder; per-record mode keeps the folder alone.
                    If cbTipofile.SelectedValue = "U" Then
                        edFileout.Text = edFileout.Text & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        edFileout.Text = edFileout.Text
                    End If
                End If


            Else
                NTSCallStandardZoom()
            End If
            o.Focus()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the call parameters in a fixed order: the object, the company code, that the company
    ''' exists, the caller name and the selection query. The first one missing shows an error and
    ''' closes the form.
    ''' </summary>
    Public Overridable Sub FRM__STW3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strDefaultNotifica As String
        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547249809423, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            End If

            ' Reset first so the caller sees failure unless cmdProcedi_Click completes.
            oCallParams.bPar5 = False

            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547346061887, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Exit Sub
            End If

            If oCleStwo.LeggiDatiDitta(oCallParams.Ditta) = False Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547476846485, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Exit Sub
            End If
            DittaCorrente = oCallParams.Ditta

            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Exit Sub
            End If

            If oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547668101381, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Exit Sub
            End If

            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2
            oCleStwo.bckCliForn = oCallParams.bPar1
            ' The extra selection text is read from a setting named after the calling program.
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
            ' strPar3 becomes the document type only when characters 3 and 4 of the caller name
            ' are "OR" (as in "BNORGSOR") and strPar3 is exactly one character. strPar1 needs at
            ' least four characters for Substring(2, 2).
            If oCallParams.strPar3.Trim <> "" And oCallParams.strPar1.Substring(2, 2).ToUpper = "OR" _
                And oCallParams.strPar3.Length = 1 Then
                oCleStwo.strTipork = oCallParams.strPar3
            End If
            GctlTipoDoc = oCleStwo.strTipork
            lbStatus.Text = ""

            ' Paths are read before InitControls and before anything uses the template folders.
            oCleStwo.LeggiPercorsi()

            ' For BNORSCHO, strPar3 and strPar4 carry SQL text; other callers give the same
            ' parameters different meanings.
            If oCleStwo.strPrgParent = "BNORSCHO" Then
                oCleStwo.bStampaWordRaggruppata = oCallParams.bPar2
                oCleStwo.dsScho = oCallParams.ctlPar1
                oCleStwo.strSQLRipartisciTaglieRagg = oCallParams.strPar3
                oCleStwo.strSQLTaglieRagg = oCallParams.strPar4
            End If

            If oCleStwo.strPrgParent = "BNCRGSOF" Then
                If Not oCallParams.strPar3 = "" Then
                    oCleStwo.strQueryWordTestoffPath = oCallParams.strPar3
                End If
            End If

            Call InitControls()

            ' These callers always produce one file, and the file type is locked; editing in
            ' Word starts checked.
            If oCleStwo.strPrgParent = "BNCRGSOF" Or oCleStwo.strPrgParent = "BNORGSOR" Then
                cbTipofile.SelectedValue = "U"
                cbTipofile.Enabled = False
                GctlSetVisEnab(Me.ckModifWordAfter, False)
                Me.ckModifWordAfter.Checked = True
            End If

            ' The delivery-document caller forces single-file mode and passes its two amounts through dPar1
            ' and dPar2.
            If oCleStwo.strPrgParent = "BNPABOLL" Then
                cbTipofile.SelectedValue = "U"
                cbTipofile.Enabled = False
                oCleStwo.dPabollBaseRit = oCallParams.dPar1
                oCleStwo.dPabollBaseCascom = oCallParams.dPar2
            End If

            ' Rules are applied after the caller-specific locks and before the defaults and
            ' SetStato.
            GctlSetRoules()

            edDtelab.Text = Now.ToShortDateString

            ' The last template is stored per company and per document type. For example, caller
            ' "BNORGSOR" with type "X" reads program "BSORGSOR", key "UltimoModelloX"; FormClosing
            ' writes the same key.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")

      ' Saved as "-1" or "0" by cmdProcedi_Click; through NTSCInt any non-zero value reads as
      ' checked.
      Dim bConsentiMod As Boolean = CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", "0", " ", "0"))
      ckConvPdf.Checked = CLN__STD.NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", "0", " ", "0"))
      If bConsentiMod Then
        GctlSetVisEnab(Me.ckConsentiMod, False)
        Me.ckConsentiMod.Checked = True
      Else
        ckConsentiMod.Checked = False
      End If

      ' Defaults are applied before SetStato so the computed state reflects them.
      GctlApplicaDefaultValue(False)

            Call SetStato()

            'Ricevi messaggio di conferma spedizione dal sistema' Setting \ Opzioni Utente \ Default Risp.email

                strDefaultNotifica = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
                ' A user-level value of a single space means "not set", so the general option is
                ' used instead.
                If strDefaultNotifica = " " Then
                    ckRicConferm.Checked = oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0")
                Else
                    ckRicConferm.Checked = strDefaultNotifica
                End If

        Dim sBnProgr As String = oCleStwo.strPrgParent.ToUpper
        ' Both order callers read the two-decimal quantity option from the BSORGSOR settings.
        If sBnProgr = "BNORGSOR" OrElse sBnProgr = "BNORCONF" Then
          oCleStwo.bSuWordEsponiQta2Dec = oMenu.GetSettingBus("BSORGSOR", "OPZIONI", ".", "SuWordEsponiQta2Dec", "0", " ", "0")
        End If

        If oCleStwo.strPrgParent = "BNPASTSS" Then
          oCleStwo.strPar5 = oCallParams.strPar5
        End If

        ' In this mode, edit-afterwards is always hidden. The mail-editing option is also hidden
        ' unless the company's ModuliSupDittaDitt value has bit 32 set, the same test
        ' cmdProcedi_Click uses to refuse automatic sending.
        If CLN__STD.IsBis Then
      If Not CBool(oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) Then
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

    Public Overridable Sub FRM__STW3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Only a bare F5, with no Ctrl, Alt or Shift, triggers the zoom.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Call Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRM__STW3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Load closes the window without call parameters or caller name: nothing to save.
            If oCallParams Is Nothing OrElse oCallParams.strPar1 = "" Then Exit Sub
            ' Saves the template under the same company, program and key that Load reads, so the
            ' next call starts with it.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
  End Sub

    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try
            ' Changing the file type switches between folder-only and full-name output, so the
            ' whole state is rebuilt.
            Call SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edModello_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try
            ' The suggested name depends on the template, so it is rebuilt once the field is
            ' validated.
            Call SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckSend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            ' In single-file mode, toggling send refreshes only the send options and keeps the
            ' current output name.
            If cbTipofile.SelectedValue = "U" Then
                bSaltaNomeFile = True
            End If
            Call SetStato()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            bSaltaNomeFile = False
        End Try
    End Sub

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            ' The caller sees no result for a cancelled run.
            oCallParams.bPar5 = False
            Me.Close()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    ''' <summary>
    ''' The preferences are saved before generation, so they persist even if it fails. On failure
    ''' the form stays open; on success the send results are shown, the output path is returned in
    ''' strPar3 and the form closes.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click
        Dim strErr As String = ""
        Try
            If ckSend.Checked Then
                ' In this mode, automatic sending needs the same bit 32 that Load uses to show the
                ' mail-editing option.
                If CLN__STD.IsBis AndAlso Not CBool(oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If

      oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
      oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr, "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")

            ' The version check is skipped only for ".ott" templates, compared without regard to
            ' case.
            If Microsoft.VisualBasic.Right(edModello.Text.Trim(), 4).ToLower <> ".ott" Then
                oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""
            Me.Cursor = Cursors.WaitCursor
            ' Cleared on every run before generation.
            oCleStwo.bUsaPec = False
            If Not oCleStwo.GeneraFileBnorconf(cbTipofile.SelectedValue, edModello.Text.Trim, edFileout.Text.Trim, _
                    ckModifWordAfter.Checked, edDtelab.Text, ckSend.Checked, cbSendTipo.SelectedValue, edOggettoInvio.Text, _
                    ckRicConferm.Checked, ckAncheAgenti.Checked, strErr, ckConsentiMod.Checked, ckConvPdf.Checked) Then

                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Me.Cursor = Cursors.Default


            oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541913, "Elaborazione completata"))
            lbStatus.Text = ""

            ' strErr collects the automatic send results; the message box is shown only when there
            ' is text.
            If strErr <> "" Then
                If CLN__STD.IsBis Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130396338156356923, "Risultato invio automatico documenti") + ControlChars.NewLine + strErr)
                Else
                    NTSBigBox(strErr, oApp.Tr(Me, 130420321552503405, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                End If
            End If

            oCallParams.bPar5 = True
            ' The caller receives the trimmed output path, a folder in per-record mode or the full
            ' file name in single-file mode.
            oCallParams.strPar3 = edFileout.Text.Trim()

            Me.Close()
        Catch ex As Exception
            CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            ' Restores the cursor even when generation throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
