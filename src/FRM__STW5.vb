' Collects the options for generating a document from a template and hands them to the entity
' object oCleStwo, which does the numbering, path and generation work. The caller must run Init
' first, because it creates oCleStwo and every later handler uses it. Load then checks
' oCallParams, copies the caller's values into the entity, resets the fields and sets up the
' controls. While the user picks a template, SetStato derives the output file name from it.
' cmdOk_Click reads the task-type, status and protocol choices and calls GeneraFileBnpmgcom.
' oCallParams.bPar5 and bControlBox together decide what the caller sees and when the form may
' close.
Imports SytaVan.CLN__STD

Partial Public Class FRM__STW5

    ''' <summary>
    ''' The ^ operator gives a Double, so 2 ^ 30 - 1 = 1073741823 is converted to Integer on
    ''' assignment and fits in its range.
    ''' </summary>
    Private Moduli_P As Integer = 2 ^ 30 - 1
    Private ModuliExt_P As Integer = 2 ^ 30 - 1 ' realizzato a 30 moduli invece che 31 perchè altrimenti da problema con le tools bar di devexpress
    Private ModuliSup_P As Integer = 0 ' attualmente inutilizzati
    Private ModuliSupExt_P As Integer = 0 ' attualmente inutilizzati

    Private ModuliPtn_P As Integer = 0 ' attualmente inutilizzati
    Private ModuliPtnExt_P As Integer = 0 ' attualmente inutilizzati

    ''' <summary>
    ''' Each of the six read-only properties returns its backing field unchanged; Overloads makes
    ''' each one hide a base member with the same name and signature.
    ''' </summary>
    Public Overloads ReadOnly Property Moduli As Integer
        Get
            Return Moduli_P
        End Get
    End Property

    Public Overloads ReadOnly Property ModuliExt As Integer
        Get
            Return ModuliExt_P
        End Get
    End Property

    Public Overloads ReadOnly Property ModuliSup As Integer
        Get
            Return ModuliSup_P
        End Get
    End Property

    Public Overloads ReadOnly Property ModuliSupExt As Integer
        Get
            Return ModuliSupExt_P
        End Get
    End Property

    Public Overloads ReadOnly Property ModuliPtn As Integer
        Get
            Return ModuliPtn_P
        End Get
    End Property

    Public Overloads ReadOnly Property ModuliPtnExt As Integer
        Get
            Return ModuliPtnExt_P
        End Get
    End Property

    ''' <summary>
    ''' Stays Nothing until Init has created it. Load, Zoom, SetStato0, the protocol handlers and
    ''' cmdOk_Click all dereference it, so the form cannot be used unless Init returned True.
    ''' </summary>
    Public oCleStwo As CLE__STWO
    ''' <summary>
    ''' Load reads Ditta, strPar1 to strPar4, dPar1 to dPar4 and bPar1 from it. bPar5 is written
    ''' back as the result flag, and only a successful generation in cmdOk_Click sets it to True.
    ''' </summary>
    Public oCallParams As CLE__CLDP

    ''' <summary>
    ''' While True, SetStato does nothing, so changing the template or file type leaves strNomeFile
    ''' and edFileout as they are.
    ''' </summary>
    Public bSaltaNomeFile As Boolean = False
    ''' <summary>
    ''' While True, FormClosing cancels every close request. Load sets it only after all checks
    ''' pass, so the early Me.Close calls in Load still go through; cmdOk_Click and cmdAnnulla_Click
    ''' clear it just before they close the form.
    ''' </summary>
    Public bControlBox As Boolean = False

    ''' <summary>
    ''' Returns False if the entity cannot be created or its own Init fails. In either case the form
    ''' is not usable and the caller should not show it.
    ''' </summary>
    Public Overloads Function Init(ByRef Menu As CLE__MENU, _
                                    ByRef Param As CLE__CLDP, _
                                        Optional ByVal Ditta As String = "", _
                                            Optional ByRef SharedControls As CLE__EVNT = Nothing) _
                                                As Boolean
        'Set the Menu Object and the Communication Object
        oMenu = Menu
        oApp = oMenu.App
        oCallParams = Param
        ' An empty Ditta falls back to the application's company code. Load later replaces
        ' DittaCorrente with oCallParams.Ditta once LeggiDatiDitta accepts that code.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        GctlTipoDoc = ""
        'Required for Windows Form Designer support
        InitializeComponent()
        'Set the minimal size of the form
        MinimumSize = Size
        Dim strErr As String = ""
        Dim oEnt As Object = Nothing
        ' NTSIstanziaDll fills oEnt with the created entity. On failure it fills strErr, which the
        ' message shows between pipe characters before Init returns False.
        If Not NTSIstanziaDll(oApp.ServerDir, _
                              oApp.NetDir, _
                              "BN__STW5", _
                              "BE__STWO", _
                              oEnt, _
                              strErr, _
                              NTSSuFileEseguibile:=False) Then
            oApp.MsgBoxErr(oApp.Tr(Me, _
                              128963546451199142, _
                              "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErr & "|"))
            Return False
        End If
        ' CType throws if oEnt is not a CLE__STWO. This line is outside any Try, so such an
        ' exception goes straight to the caller of Init.
        oCleStwo = CType(oEnt, CLE__STWO)

        ' Remoting fills strRemoteServer and strRemotePort by reference; the three values are then
        ' passed on to oCleStwo.Init.
        bRemoting = Menu.Remoting("BN__STW5", strRemoteServer, strRemotePort)

        'aggiungo l'handler di remoting
        AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity

        ' The RemoteEvent handler is attached before this call, so it is already in place for any
        ' event raised from here on.
        If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False
        'set Communication Object
        oCleStwo.oCleComm = oMenu.oCleComm
        Return True
    End Function

    ''' <summary>
    ''' The InitControlsBeginEndInit calls with False and True bracket the setup. The closing call
    ''' is outside the Try, so it still runs after GestError has logged an exception.
    ''' </summary>
    Public Overridable Sub InitControls()
        InitControlsBeginEndInit(Me, False)
        Try
            ' The table has a single row with code "U". SetStato and Zoom build the file name only
            ' when SelectedValue is "U", so the output name depends on this row being selected.
            Dim dttTipofile As New DataTable
            dttTipofile.Columns.Add("cod", GetType(String))
            dttTipofile.Columns.Add("val", GetType(String))
            dttTipofile.Rows.Add("U", "Crea un unico file (*.doc/docx)")
            dttTipofile.AcceptChanges()
            Me.cbTipofile.DataSource = dttTipofile
            Me.cbTipofile.ValueMember = "cod"
            Me.cbTipofile.DisplayMember = "val"
            opFlevas0.NTSSetParam(oMenu, oApp.Tr(Me, 129979676178455455, "Evasi"), "S")
            opFlevas1.NTSSetParam(oMenu, oApp.Tr(Me, 129979676198173009, "Non evasi"), "S")
            opFlevas2.NTSSetParam(oMenu, oApp.Tr(Me, 129979676230605895, "Entrambi"), "S")

            opRilasciato0.NTSSetParam(oMenu, oApp.Tr(Me, 129979676541106099, "Rlasciato"), "S")
            opRilasciato1.NTSSetParam(oMenu, oApp.Tr(Me, 129979676556887955, "Non rilasciato"), "S")
            opRilasciato2.NTSSetParam(oMenu, oApp.Tr(Me, 129979676575140609, "Entrambi"), "S")

            ' Task-type check boxes 0 to 12. ckTipotask10 ("Altro") is set up last, but
            ' cmdOk_Click passes all thirteen to GeneraFileBnpmgcom in numeric order 0 to 12.
            ckTipotask0.NTSSetParam(oMenu, oApp.Tr(Me, 129979678230594801, "Approvvigionamento esterno"), "S", "N")
            ckTipotask1.NTSSetParam(oMenu, oApp.Tr(Me, 129979678244657841, "Lavorazione interna"), "S", "N")
            ckTipotask2.NTSSetParam(oMenu, oApp.Tr(Me, 129979678258574391, "Acquisto servizio"), "S", "N")
            ckTipotask3.NTSSetParam(oMenu, oApp.Tr(Me, 129979678272295621, "Prelievo da magazzino"), "S", "N")
            ckTipotask4.NTSSetParam(oMenu, oApp.Tr(Me, 129979678286075447, "Approvvigionamento interno"), "S", "N")
            ckTipotask5.NTSSetParam(oMenu, oApp.Tr(Me, 129979678300363105, "Spedizione a cliente/cantiere"), "S", "N")
            ckTipotask6.NTSSetParam(oMenu, oApp.Tr(Me, 129979678319943935, "Spedizione a terzista"), "S", "N")
            ckTipotask7.NTSSetParam(oMenu, oApp.Tr(Me, 129979678335784387, "Fatturazione"), "S", "N")
            ckTipotask8.NTSSetParam(oMenu, oApp.Tr(Me, 129979678365599985, "Timesheet"), "S", "N")
            ckTipotask9.NTSSetParam(oMenu, oApp.Tr(Me, 129979678380190389, "Da contabilità generale"), "S", "N")
            ckTipotask11.NTSSetParam(oMenu, oApp.Tr(Me, 129979678397944977, "Appr. MRP prod./cant."), "S", "N")
            ckTipotask12.NTSSetParam(oMenu, oApp.Tr(Me, 129979678417701595, "Appr. MRP invio terz."), "S", "N")
            ckTipotask10.NTSSetParam(oMenu, oApp.Tr(Me, 129979678433073279, "Altro"), "S", "N")

            edDataelab.NTSSetParam(oMenu, oApp.Tr(Me, 129979697295389361, "Data elaboraz./compilazione"), False)

            cbTipofile.NTSSetParam(oApp.Tr(Me, 128963546613702262, "Tipo di file da generare"))
            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "File da creare"), 256, True)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256, True)
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True
            ckConsentiModifiche.NTSSetParam(oMenu, oApp.Tr(Me, 129979698517623793, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
            ckStampa.NTSSetParam(oMenu, oApp.Tr(Me, 129979698676526379, "Stampa il documento su stampante predefinita"), "S", "N")

            opProt0.NTSSetParam(oMenu, oApp.Tr(Me, 129979699031136814, "Nessuno"), "S")
            opProt1.NTSSetParam(oMenu, oApp.Tr(Me, 129979699045715959, "Forzato a"), "S")
            opProt2.NTSSetParam(oMenu, oApp.Tr(Me, 129979699060422049, "Automatico progressivo"), "S")

            ' Both year fields accept 1900 to 2099 and both number fields below accept 1 to
            ' 999999999. SetStato0 and the protocol handlers fill them with the current year and
            ' the number 1 or the next protocol number.
            edAnno.NTSSetParam(oMenu, oApp.Tr(Me, 129979699523283049, "Anno"), "0", 4, 1900, 2099)
            edAnno1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700080610659, "Anno"), "0", 4, 1900, 2099)

            edNumero.NTSSetParam(oMenu, oApp.Tr(Me, 129979700275647004, "Numero"), "0", 9, 1, 999999999)
            edNumero1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700412015229, "Numero"), "0", 9, 1, 999999999)

            ' edSerie and edSerie1 take up to 10 characters, and the two calls differ only in
            ' their last argument.
            edSerie.NTSSetParam(oMenu, oApp.Tr(Me, 129979700518082659, "Serie"), 10, True)
            edSerie1.NTSSetParam(oMenu, oApp.Tr(Me, 129979700745392329, "Serie"), 10, False)
            ' Runs the script entry "InitControls" after the standard setup, while the form is
            ' still inside the bracketing calls.
            NTSScriptExec("InitControls", Me, Nothing)
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
        InitControlsBeginEndInit(Me, True)
    End Sub

    ''' <summary>
    ''' Four checks run in this order: parameters present, company code present, company code valid,
    ''' caller name present. A failure shows a message and closes the form; bControlBox is still
    ''' False at that point, so FormClosing lets the close happen.
    ''' </summary>
    Public Overridable Sub FRM__STW5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, _
                                  128963547249809423, _
                                  "Il programma di stampa su Word è stato chiamato senza " & _
                                  "passaggio delle informazioni necessarie per essere utilizzato."))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, _
                                  128963547346061887, _
                                  "Il programma di stampa su Word è stato chiamato senza " & _
                                  "passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)."))
                Me.Close()
                Exit Sub
            End If

            ' LeggiDatiDitta decides whether the code is valid. Only on success does DittaCorrente
            ' switch from the value Init chose to the caller's code.
            If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                oApp.MsgBoxErr(oApp.Tr(Me, _
                                  128963547476846485, _
                                  "Il programma di stampa su Word è stato chiamato senza " & _
                                  "passaggio delle informazioni necessarie per essere utilizzato " & _
                                  "(Codice ditta |" + oCallParams.Ditta + "| non valido)."))
                Me.Close()
                Exit Sub
            Else
                DittaCorrente = oCallParams.Ditta
            End If

            ' strPar1 must be non-empty, though this file does not copy it anywhere.
            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, _
                                  128963547584974253, _
                                  "Il programma di stampa su Word è stato chiamato senza " & _
                                  "passaggio delle informazioni necessarie per essere utilizzato " & _
                                  "(Nome del programma chiamante)."))
                Me.Close()
                Exit Sub
            End If
            ' Copies the caller's values into the entity: strPar4 becomes strTipork, strPar2 and
            ' strPar3 become the two instance ids, dPar1 to dPar4 become lComm, lPrev, nRev and
            ' nVar through NTSCInt, and bPar1 becomes bGestTabcont.
            oCleStwo.strTipork = oCallParams.strPar4
            oCleStwo.lInstidTTprevent = NTSCInt(oCallParams.strPar2)
            oCleStwo.lInstidTTTasks = NTSCInt(oCallParams.strPar3)
            oCleStwo.lComm = NTSCInt(oCallParams.dPar1)
            oCleStwo.lPrev = NTSCInt(oCallParams.dPar2)
            oCleStwo.nRev = NTSCInt(oCallParams.dPar3)
            oCleStwo.nVar = NTSCInt(oCallParams.dPar4)
            oCleStwo.bGestTabcont = oCallParams.bPar1
            ' Runs after the copy above, because SetStato0 asks oCleStwo.GetNumProt for the next
            ' automatic number. It also runs before InitControls, so the fields get their values
            ' before their parameters are set.
            SetStato0()
            InitControls()
            ' Starts as "not generated"; only a successful cmdOk_Click changes it, so any other
            ' exit reports failure to the caller.
            oCallParams.bPar5 = False
            ' From here on, the form's close box cannot dismiss the form; only OK or Annulla can.
            bControlBox = True
            ' Rules and default values are applied after InitControls, so they act on controls
            ' that are already set up.
            GctlSetRoules()
            Me.GctlApplicaDefaultValue(False)
            ' parte personalizzata
            If IsBis() Then
                Me.ckConsentiModifiche.Checked = False
                Me.ckConsentiModifiche.Visible = False
                Me.ckStampa.Checked = False
                Me.ckStampa.Visible = False
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Only a plain F5 with no Ctrl, Alt or Shift opens the zoom. Setting Handled stops further
    ''' processing of that key.
    ''' </summary>
    Public Overridable Sub FRM__STW5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If (e.KeyCode = Keys.F5) And (e.Control = False) And (e.Alt = False) And (e.Shift = False) Then
                Zoom()
                e.Handled = True
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub FRM__STW5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' bControlBox is True from the end of Load until OK succeeds or Annulla is pressed, so
            ' closing is blocked in that interval.
            If bControlBox Then
                e.Cancel = True
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form back to its starting state: no template and no output path, today's date, no
    ''' protocol, manual protocol fields disabled with the current year and number 1. The automatic
    ''' fields are also disabled, with the number taken from the entity.
    ''' </summary>
    Public Overridable Sub SetStato0()
        Try
            edModello.Text = ""
            lbDescPerc.Text = oApp.Tr(Me, 130421140091827440, "Inserire un percorso")
            edFileout.Text = ""
            edFileout.Enabled = False
            ckConsentiModifiche.Enabled = False
            ckConsentiModifiche.Checked = False

            edDataelab.Text = DateTime.Now.ToShortDateString

            opProt0.Checked = True
            edAnno.Enabled = False
            edNumero.Enabled = False
            edSerie.Enabled = False
            edAnno.Text = NTSCStr(Now.Year)
            edSerie.Text = ""
            edNumero.Text = "1"

            edAnno1.Enabled = False
            edNumero1.Enabled = False
            edSerie1.Enabled = False
            edAnno1.Text = NTSCStr(Now.Year)
            ' The automatic series starts as a single space, not "". The edSerie1 handler keeps
            ' that rule, and GetNumProt is asked for the next number of series " " in the current
            ' year.
            edSerie1.Text = " "
            edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))

            lbStatus.Text = ""
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog shown depends on which control has focus. edModello gets a template file picker
    ''' and edFileout a folder picker; every other control gets the standard zoom. Focus is returned
    ''' to the original control at the end.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim oControl As Control = Nothing
        Try
            oControl = NTSFindControlFocused(Me)
            If oControl.Name = edModello.Name Then
                ' The starting folder comes from GetPathModello for the current template, and the
                ' filter offers .dot, .dotx, .ott and all files, with .dot as the default.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If
            Else
                If oControl.Name = edFileout.Name Then
                    FolderBrowserDialog1.ShowNewFolderButton = True
                    ' The folder dialog starts at the folder GetPathDaGenerare gives for the
                    ' chosen template, the same folder SetStato uses.
                    FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                    FolderBrowserDialog1.oMenu = oMenu
                    If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        edFileout.Text = FolderBrowserDialog1.SelectedPath.Trim
                        ' Adds a trailing backslash before the file name is appended: "C:\Out"
                        ' becomes "C:\Out\". With file type "U" the result is "C:\Out\" &
                        ' strNomeFile & the extension RitornaExt returns for the template.
                        If Me.edFileout.Text.Substring(Me.edFileout.Text.Length - 1) <> "\" Then
                            Me.edFileout.Text &= "\"
                        End If
                        If Me.cbTipofile.SelectedValue = "U" Then
                            Me.edFileout.Text = Me.edFileout.Text & Me.oCleStwo.strNomeFile & Me.oCleStwo.RitornaExt(Me.edModello.Text)
                        Else
                            Me.edFileout.Text = Me.edFileout.Text
                        End If
                    End If
                Else
                    ' Controls other than edModello and edFileout get the standard zoom.
                    NTSCallStandardZoom()
                End If
            End If
            oControl.Focus()
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' A change of file type recomputes the output name through SetStato.
    ''' </summary>
    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' A change of template recomputes the output name through SetStato.
    ''' </summary>
    Public Overridable Sub edModello_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.ValidatedAndChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub SetStato()
        Try
            If bSaltaNomeFile = False Then
                ' Cleared first, so a name from the previous template is not reused when the new
                ' one is blank.
                oCleStwo.strNomeFile = ""
                If Me.cbTipofile.SelectedValue = "U" Then
                    ' Trim makes a template of spaces only count as blank. Such a template is
                    ' cleared to "" in the Else branch below, which resets the output fields the
                    ' same way SetStato0 does.
                    If Me.edModello.Text.Trim <> "" Then
                        lbDescPerc.Text = Me.oApp.Tr(Me, 130421140194954208, "Nome del file")
                        oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(Me.edModello.Text)
                        oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(Me.edModello.Text)
                        ' Output is the folder GetPathDaGenerare gives plus the name taken from the model
                        ' plus the extension of the documents made on it (RitornaExt).
                        Me.edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(Me.edModello.Text)
                        ' The output field and the option go through GctlSetVisEnab rather than
                        ' being enabled directly. The option becomes checked only if it ends up
                        ' enabled.
                        GctlSetVisEnab(Me.edFileout, False)
                        GctlSetVisEnab(Me.ckConsentiModifiche, False)
                        If Me.ckConsentiModifiche.Enabled = True Then
                            Me.ckConsentiModifiche.Checked = True
                        End If
                    Else
                        Me.edModello.Text = ""
                        lbDescPerc.Text = Me.oApp.Tr(Me, 130421141706838884, "Inserire un percorso")
                        Me.edFileout.Text = ""
                        Me.edFileout.Enabled = False
                        Me.ckConsentiModifiche.Enabled = False
                        Me.ckConsentiModifiche.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub opProt0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opProt0.CheckedChanged
        Try
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting manual protocol hands edAnno, edSerie and edNumero to GctlSetVisEnab. Deselecting
    ''' it disables them again and restores the SetStato0 defaults: current year, empty series and
    ''' number 1.
    ''' </summary>
    Public Overridable Sub opProt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opProt1.CheckedChanged
        Try
            If Me.opProt1.Checked = True Then
                GctlSetVisEnab(Me.edAnno, False)
                GctlSetVisEnab(Me.edSerie, False)
                GctlSetVisEnab(Me.edNumero, False)
            Else
                Me.edAnno.Enabled = False
                Me.edNumero.Enabled = False
                Me.edSerie.Enabled = False
                Me.edAnno.Text = NTSCStr(Now.Year)
                Me.edSerie.Text = ""
                Me.edNumero.Text = "1"
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting automatic protocol hands its three fields to GctlSetVisEnab. Deselecting it
    ''' disables them, resets the series to " " and the year to the current one, and asks GetNumProt
    ''' again for the next number.
    ''' </summary>
    Public Overridable Sub opProt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opProt2.CheckedChanged
        Try
            If Me.opProt2.Checked = True Then
                GctlSetVisEnab(Me.edAnno1, False)
                GctlSetVisEnab(Me.edSerie1, False)
                GctlSetVisEnab(Me.edNumero1, False)
            Else
                Me.edAnno1.Enabled = False
                Me.edNumero1.Enabled = False
                Me.edSerie1.Enabled = False
                Me.edAnno1.Text = NTSCStr(Now.Year)
                Me.edSerie1.Text = " "
                Me.edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(Me.edSerie1.Text, NTSCInt(Me.edAnno1.Text)))
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    'Non deve mai risultare vuoto (almeno uno spazio deve essere presente, così da considerare automatica la cifratura
    Public Overridable Sub edSerie_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edSerie.ValidatedAndChanged
        Try
            ' Trim makes "   " count as empty as well, so it too becomes a single space.
            If edSerie.Text.Trim = "" Then
                edSerie.Text = " "
            End If
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub


    'Non deve mai risultare vuoto (almeno uno spazio deve essere presente, così da considerare automatica la cifratura
    Public Overridable Sub edSerie1_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edSerie1.ValidatedAndChanged
        Try
            If edSerie1.Text.Trim = "" Then
                edSerie1.Text = " "
            End If
            ' After the series is normalised, the next number is fetched for the new series and
            ' the current edAnno1 year.
            edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    'Modifica al valore numerico della cifratura automatica
    Public Overridable Sub edAnno1_ValidatedAndChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edAnno1.ValidatedAndChanged
        Try
            ' A change of year refreshes the next number for the unchanged series in edSerie1.
            edNumero1.Text = NTSCStr(oCleStwo.GetNumProt(edSerie1.Text, NTSCInt(edAnno1.Text)))
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Starts as Nothing. VB compares Nothing as equal to "", so if AggNumProt leaves strErr
        ' untouched, no message is shown.
        Dim strErr As String = Nothing
        Try
            Dim bprot As Boolean
            Dim anno, num As Integer
            Dim serie As String
            Dim strEvasi As String
            Dim strRilasciati As String
            Try
                ' Validates the control that still has focus before any field is read, so that its
                ' handlers (series normalisation, number refresh) have already run.
                ValidaLastControl()
                ' At least one task type is required. Exit Sub inside the Try still runs the
                ' Finally, which restores the cursor.
                If Me.ckTipotask0.Checked = False And Me.ckTipotask1.Checked = False And _
                   Me.ckTipotask2.Checked = False And Me.ckTipotask3.Checked = False And _
                   Me.ckTipotask4.Checked = False And Me.ckTipotask5.Checked = False And _
                   Me.ckTipotask6.Checked = False And Me.ckTipotask7.Checked = False And _
                   Me.ckTipotask8.Checked = False And Me.ckTipotask9.Checked = False And _
                   Me.ckTipotask10.Checked = False And Me.ckTipotask11.Checked = False And _
                   Me.ckTipotask12.Checked = False Then
                    oApp.MsgBoxErr(oApp.Tr(Me, _
                                      128963547786541913, _
                                      "Per la stampa analitica di un preventivo, " & vbCrLf & _
                                      "deve essere selezionata almeno un tipo di attività."))
                    Exit Sub
                End If
                ' The last four characters of the trimmed template name are compared in lowercase,
                ' so "Model.OTT" skips GetWordVersion while ".dot" and ".dotx" templates call it.
                If Microsoft.VisualBasic.Right(Me.edModello.Text.Trim, 4).ToLower <> ".ott" Then
                    oCleStwo.GetWordVersion()
                End If
                'Inizializzo la Label per lo stato dell'elaborazione
                Me.lbStatus.Text = ""
                ' If neither of the first two status options is checked, the choice falls through
                ' to "ENTRAMBI"; the release filter below works the same way.
                If Me.opFlevas0.Checked Then
                    strEvasi = "EVASI"
                Else
                    If Me.opFlevas1.Checked Then
                        strEvasi = "NON EVASI"
                    Else
                        strEvasi = "ENTRAMBI"
                    End If
                End If
                If Me.opRilasciato0.Checked Then
                    strRilasciati = "RILASCIATO"
                Else
                    If Me.opRilasciato1.Checked Then
                        strRilasciati = "NON RILASCIATO"
                    Else
                        strRilasciati = "ENTRAMBI"
                    End If
                End If
                ' Manual protocol sends the typed year, series and number. Automatic protocol
                ' sends the number AggNumProt returns, which is also written back to edNumero1. No
                ' protocol sends False, 0, 0 and "".
                If Me.opProt1.Checked Then
                    bprot = True
                    anno = NTSCInt(Me.edAnno.Text)
                    serie = Me.edSerie.Text
                    num = NTSCInt(Me.edNumero.Text)
                Else
                    If Me.opProt2.Checked Then
                        bprot = True
                        anno = NTSCInt(Me.edAnno1.Text)
                        serie = Me.edSerie1.Text
                        Me.edNumero1.Text = NTSCStr(oCleStwo.AggNumProt(serie, anno, NTSCInt(Me.edNumero1.Text), strErr))
                        ' An AggNumProt message is only shown as a warning; generation goes on
                        ' with the returned number.
                        If strErr <> "" Then oApp.MsgBoxExclamation(strErr)
                        num = NTSCInt(Me.edNumero1.Text)
                    Else
                        bprot = False
                        anno = 0
                        num = 0
                        serie = ""
                    End If
                End If
                Me.Cursor = Cursors.WaitCursor
                If IsBis() Then
                    Me.ckConsentiModifiche.Checked = False
                End If

                ' The thirteen task flags go in numeric order 0 to 12, followed by the template,
                ' the output path, the two document options, the date parsed from edDataelab and
                ' the protocol values.
                If Not oCleStwo.GeneraFileBnpmgcom(strEvasi, _
                                                   strRilasciati, _
                                                   Me.ckTipotask0.Checked, _
                                                   Me.ckTipotask1.Checked, _
                                                   Me.ckTipotask2.Checked, _
                                                   Me.ckTipotask3.Checked, _
                                                   Me.ckTipotask4.Checked, _
                                                   Me.ckTipotask5.Checked, _
                                                   Me.ckTipotask6.Checked, _
                                                   Me.ckTipotask7.Checked, _
                                                   Me.ckTipotask8.Checked, _
                                                   Me.ckTipotask9.Checked, _
                                                   Me.ckTipotask10.Checked, _
                                                   Me.ckTipotask11.Checked, _
                                                   Me.ckTipotask12.Checked, _
                                                   Me.edModello.Text, _
                                                   Me.edFileout.Text, _
                                                   Me.ckConsentiModifiche.Checked, _
                                                   Me.ckStampa.Checked, _
                                                   NTSCDate(Me.edDataelab.Text), _
                                                   bprot, _
                                                   anno, _
                                                   num, _
                                                   serie) Then
                    ' On failure the form stays open, and bPar5 and bControlBox keep their values,
                    ' so the user can change the options and retry.
                    Me.Cursor = Cursors.Default
                    Exit Try
                Else
                    Me.Cursor = Cursors.Default
                    oApp.MsgBoxInfo(oApp.Tr(Me, _
                                       128963547786541914, _
                                       "Elaborazione completata."))
                    Me.lbStatus.Text = ""
                    ' bPar5 tells the caller generation succeeded. bControlBox is cleared first so
                    ' that FormClosing does not cancel this Close.
                    oCallParams.bPar5 = True
                    bControlBox = False
                    Me.Close()
                End If
            Catch Ex As Exception
                GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
            End Try
        Finally
            ' Runs on every path, including the early Exit Sub and Exit Try, so the wait cursor
            ' never stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Public Overridable Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            ' Reports "not generated" and clears bControlBox so that FormClosing lets this Close
            ' through.
            oCallParams.bPar5 = False
            bControlBox = False
            Me.Close()
        Catch Ex As Exception
            GestError(Ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
