' Runs a child form that builds a document from a chosen template for a calling program and
' restores the user's last choices. Init stores the menu, application and call parameters, picks
' the company code, builds the form and creates the CLE__STWO entity, wiring its RemoteEvent to
' GestisciEventiEntity. The Load handler then checks the call parameters, copies them onto the
' entity, sets up the controls, restores saved settings and calls SetStato, which derives the
' output file path from the template path. Zoom, reached by F5, opens file and folder pickers for
' the template and output fields, and FormClosing saves the template path under the same key that
' Load reads. Init has to run before Load, because Load and the handlers use oCleStwo, oMenu, oApp
' and oCallParams, which Init sets.
Partial Public Class FRM__STW4
    Inherits FRM__CHIL


#Region "Dichiarazioni"

#End Region

#Region " Inizializzazione form"

    ''' <summary>
    ''' Returns False after showing the creation error when the entity can't be created, and returns
    ''' False without a message when the entity's own Init fails. It returns True only after both
    ''' steps succeed and the entity has been given the menu's oCleComm.
    ''' </summary>
    Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        ' Receives the created instance as a plain Object; it is cast to CLE__STWO only once
        ' creation has succeeded.
        Dim oCle As Object = Nothing

        oMenu = Menu

        oApp = oMenu.App

        oCallParams = Param


        ' An explicit company code wins over the application's current one; Load later overwrites
        ' DittaCorrente with oCallParams.Ditta anyway.
        If Ditta <> "" Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        ' Cleared before the form is built; Load sets it to the entity's strTipork once the call
        ' parameters are read.
        GctlTipoDoc = ""

        InitializeComponent()
        ' The designer size becomes the floor; ActivatedFirst lowers it when the post frame is
        ' hidden.
        Me.MinimumSize = Me.Size

        Dim strErrore As String = ""

        ' On failure strErrore carries the reason, which the message shows between pipe marks.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STW4", "BE__STWO", oCle, strErrore, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128963546451199142, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strErrore & "|"))
            Return False
        End If


        Me.oCleStwo = CType(oCle, CLE__STWO)
        ' The remote server and port filled here are passed on to the entity's Init.
        bRemoting = Menu.Remoting("BN__STW4", strRemoteServer, strRemotePort)

        ' The handler is attached before the entity's Init, so any RemoteEvent raised during Init
        ' already reaches GestisciEventiEntity.
        AddHandler Me.oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity
        If Not Me.oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False

        Me.oCleStwo.oCleComm = oMenu.oCleComm

        Return True

    End Function

#End Region

#Region "Impostazioni Form"

    ''' <summary>
    ''' The closing InitControlsBeginEndInit call sits outside the Try, so it runs even when setup
    ''' throws and GestError has logged it.
    ''' </summary>
    Public Overridable Sub InitControls()

        InitControlsBeginEndInit(Me, False)

        Try

            ' Holds the only file type offered, code "U"; SetStato and Zoom build a file name only
            ' while this value is selected.
            Dim oTable As New DataTable
            oTable.Columns.Add("cod", GetType(System.String))
            oTable.Columns.Add("val", GetType(System.String))
            oTable.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})

            ' Marks the hand-built row as unchanged before it is bound to the combo.
            oTable.AcceptChanges()

            Me.cbTipofile.DataSource = oTable
            Me.cbTipofile.ValueMember = "cod"
            Me.cbTipofile.DisplayMember = "val"

            cbTipofile.NTSSetParam(oApp.Tr(Me, 128963546613702262, "Tipo di file da generare"))

            ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963546652765512, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")

            edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963546684172365, "File da creare"), 256)
            edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963546716204230, "Modello di word da utilizzare"), 256)
            edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963546909801697, "Data elaborazione"), False)

            edSerie.NTSSetParam(oMenu, oApp.Tr(Me, 129491693737274100, "Serie"), SerieMaxLen)
            edNumero.NTSSetParam(oMenu, oApp.Tr(Me, 129491693737429960, "Numero"), "0")
            edAnno.NTSSetParam(oMenu, oApp.Tr(Me, 129491693737585820, "Anno"), "0")
            edSerie1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693737741680, "Serie"), SerieMaxLen)
            edNumero1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693737897540, "Numero"), "0")
            edAnno1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693738053400, "Anno"), "0")

            opProt2.NTSSetParam(oMenu, oApp.Tr(Me, 129491693738209260, "Automatico progressivo:"), "S")
            opProt1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693738365120, "Forzato a:"), "S")
            opProt0.NTSSetParam(oMenu, oApp.Tr(Me, 129491693738520980, "Nessuno"), "S")


            opTipoprev2.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739144420, "Entrambe"), "S")
            opTipoprev1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739300280, "Esterna"), "S")
            opTipoprev0.NTSSetParam(oMenu, oApp.Tr(Me, 129491711654939700, "Interna"), "S")

            ckStatoc4.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739456140, "Chiusa"), "S", "N")
            ckStatoc3.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739612000, "Aperta"), "S", "N")
            ckStatoc2.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739767860, "Respinta"), "S", "N")
            ckStatoc1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693739923720, "Emessa offerta"), "S", "N")
            ckStatoc0.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740079580, "Emettere offerta"), "S", "N")


            ckStatop5.NTSSetParam(oMenu, oApp.Tr(Me, 129491711772614000, "Annullato"), "S", "N")
            ckStatop4.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740235440, "Respinto"), "S", "N")
            ckStatop3.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740391300, "Approvato"), "S", "N")
            ckStatop2.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740547160, "Approvato con riserva"), "S", "N")
            ckStatop1.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740703020, "Emesso"), "S", "N")
            ckStatop0.NTSSetParam(oMenu, oApp.Tr(Me, 129491693740858880, "In corso"), "S", "N")

            ' These four fields are tied to lookup tables; Load gives them defaults that cover
            ' every record, such as commesse 0 to 999999999.
            edTcomm.NTSSetParamTabe(oMenu, oApp.Tr(Me, 129491693741170600, "Tipo comm."), NTSTableNum.TIPO_COMMESSA)
            edCliente.NTSSetParamTabe(oMenu, oApp.Tr(Me, 129491693741482320, "Cliente"), NTSTableNum.CLIENTI)
            edCommDa.NTSSetParamTabe(oMenu, oApp.Tr(Me, 129491693741794040, "Da commessa"), NTSTableNum.COMMESSE)
            edCommA.NTSSetParamTabe(oMenu, oApp.Tr(Me, 129491693742105760, "A commessa"), NTSTableNum.COMMESSE)

            ' The two path fields show the zoom button, and Zoom serves them with its own dialogs
            ' instead of the standard zoom.
            edModello.NTSForzaVisZoom = True
            edFileout.NTSForzaVisZoom = True

            ' The script hook runs after every control is set, so a script can override any of
            ' these settings.
            NTSScriptExec("InitControls", Me, Nothing)

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

        InitControlsBeginEndInit(Me, True)

    End Sub

#End Region

#Region "Controllo dei rapporti tra controlli"

    ''' <summary>
    ''' Does nothing while bSaltaNomeFile is set; otherwise it clears strNomeFile first, so a blank
    ''' template leaves the name empty for a later Zoom folder choice.
    ''' </summary>
    Public Overridable Sub SetStato()

        Try


            If Not bSaltaNomeFile Then
                oCleStwo.strNomeFile = ""

                If cbTipofile.SelectedValue = "U" Then
                    lbDescPerc.Text = oApp.Tr(Me, 130421139924324224, "Nome del file")

                    ' A non-blank template sets the entity's path and name, and these are reused
                    ' by Zoom when a folder is chosen.
                    If edModello.Text.Trim <> "" Then
                        oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
                        oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
                        ' The folder is the one GetPathDaGenerare gives; name and extension follow the
                        ' template: "offer.dotx" gives "offer.docx" in that folder.
                        edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        ' With no template the output field gets a single space rather than an
                        ' empty string.
                        edFileout.Text = " "
                    End If

                    GctlSetVisEnab(edFileout, False)
                    GctlSetVisEnab(ckModifWordAfter, False)

                    ' The box is forced on only if it is still enabled after GctlSetVisEnab.
                    If ckModifWordAfter.Enabled Then
                        ckModifWordAfter.Checked = True
                    End If
                End If


            End If

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

#End Region

#Region " Gestione finestra di zoom"

    ''' <summary>
    ''' Acts on the focused control and always returns focus to it, including after a dialog is
    ''' cancelled.
    ''' </summary>
    Public Overridable Sub Zoom()
        Dim oControl As Control = Nothing


        Try


            oControl = Me.NTSFindControlFocused(Me)

            If oControl.Name = edModello.Name Then
                ' The dialog opens in the folder the entity gives for the current template text.
                OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
                OpenFileDialog1.FileName = edModello.Text
                OpenFileDialog1.DefaultExt = "*.dot"
                OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
                OpenFileDialog1.oMenu = oMenu
                If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    edModello.Text = OpenFileDialog1.FileName
                End If


            ElseIf oControl.Name = edFileout.Name Then
                FolderBrowserDialog1.ShowNewFolderButton = True
                ' The folder dialog starts at the same folder SetStato uses for the output path.
                FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
                FolderBrowserDialog1.oMenu = oMenu
                If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    edFileout.Text = FolderBrowserDialog1.SelectedPath.Trim()


                    ' Adds a closing backslash so the name joins as a path segment: "C:\Out"
                    ' becomes "C:\Out\", then with strNomeFile "offerta" it becomes
                    ' "C:\Out\offerta" plus the template's extension.
                    If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
                        edFileout.Text &= "\"
                    End If

                    If cbTipofile.SelectedValue = "U" Then
                        edFileout.Text = edFileout.Text & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
                    Else
                        edFileout.Text = edFileout.Text
                    End If

                End If

            Else
                ' Every other field falls back to the standard zoom.
                NTSCallStandardZoom()
            End If


            oControl.Focus()


        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


#End Region

#Region " Form"

    ''' <summary>
    ''' Each check shows its message, closes the form and exits before any control is set up, so no
    ''' later step runs on missing parameters. The call parameters are strPar1 for the caller name,
    ''' strPar2 for the query, strPar3 for the code and bPar1 for the mode flag.
    ''' </summary>
    Public Overridable Sub FRM__STW4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim bConsentiMod As Boolean

        Try


            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963547249809423, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            Else
                ' The result flag starts False here, and cmdAnnulla sets it False again.
                oCallParams.bPar5 = False
                If oCallParams.Ditta = "" Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128963547346061887, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                    Me.Close()
                    Exit Sub
                End If

                If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128963547476846485, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                    Me.Close()
                    Exit Sub
                End If

                DittaCorrente = oCallParams.Ditta

                If oCallParams.strPar1 = "" Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 128963547584974253, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                    Me.Close()
                    Exit Sub
                Else
                    oCleStwo.PrgParent = oCallParams.strPar1
                    oCleStwo.strQuery = oCallParams.strPar2
                    oCleStwo.stredCodprog = oCallParams.strPar3
                    oCleStwo.bModPm = oCallParams.bPar1

                    ' The extra selection is read from an option keyed by the caller's name.
                    oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim


                End If
                ' The document type is taken from strPar3 only when it is one character long and
                ' the caller name has "OR" at its third and fourth positions. For example,
                ' "ABORXX" with "R" sets strTipork to "R".
                If oCallParams.strPar3.Trim <> "" And oCallParams.strPar1.Substring(2, 2).ToUpper = "OR" And oCallParams.strPar3.Length = 1 Then
                    oCleStwo.strTipork = oCallParams.strPar3
                End If
                GctlTipoDoc = oCleStwo.strTipork

            End If




            lbStatus.Text = ""

            ' The paths are read before the template is restored and before SetStato builds the
            ' output path.
            oCleStwo.LeggiPercorsi()

            InitControls()
            GctlSetRoules()

            edTestoPost.BackColor = oMenu.oSocialColorBack
            edTestoPost.ForeColor = oMenu.oSocialColorText

            edDtelab.Text = Date.Now.ToShortDateString

            ' The section is "BS" followed by the caller name from its third character onward, and
            ' the key ends in the document type. For example, "ABORXX" with type "R" reads section
            ' "BSORXX" and key "UltimoModelloR", which is the pair FormClosing writes.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")

            ' The post settings are stored under LeggiNomeProgr, apart from the per-caller
            ' template key.
            bConsentiMod = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0")) <> 0
            ckPubblicaPost.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", "0", " ", "0")) <> 0
            ckPostSoloRuolo.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", "0", ".", "0"))
            edPostRuolo.Text = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", "", ".", "")
            ckAltriRuoli.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", "0", ".", "0"))
            ckModificaPost.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", "0", ".", "0"))

            edCommDa.Text = "0"
            edCommA.Text = "999999999"
            edCliente.Text = "0"
            edTcomm.Text = "0"

            edAnno.Text = NTSCStr(Now.Year)
            edNumero.Text = "0"
            edAnno1.Text = NTSCStr(Now.Year)
            edNumero1.Text = "0"

            ' SetStato runs last, so the output path is built from the template value as it stands
            ' after the restored settings and the defaults.
            GctlApplicaDefaultValue(False)
            SetStato()

            ' In this mode the option to edit the created document is switched off and hidden,
            ' together with the font and colour buttons.
            If CLN__STD.IsBis Then
                ckModifWordAfter.Checked = False
                ckModifWordAfter.Visible = False
                cmdFont.Visible = False
                cmdColore.Visible = False
            End If

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Replays the post checkbox handler with its restored state. For users whose SocialUser is "N"
    ''' it hides the post frame and shrinks the window by the frame's height, so a 600-high window
    ''' with a 150-high frame drops to 450.
    ''' </summary>
    Public Overridable Sub FRM__STW4_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst

        Try
            ckPubblicaPost_CheckedChanged(Me, Nothing)
            If oApp.User.SocialUser = "N" Then
                Me.fmPost.Visible = False
                Me.MinimumSize = New Size(Me.Width, Me.Height - Me.fmPost.Height)
                Me.Height = MinimumSize.Height
            End If
        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    ''' <summary>
    ''' Only a plain F5, with no Ctrl, Alt or Shift held, opens Zoom; Handled stops the key from
    ''' going any further.
    ''' </summary>
    Public Overridable Sub FRM__STW4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Try

            If e.KeyCode = System.Windows.Forms.Keys.F5 And e.Control = False And e.Alt = False And e.Shift = False Then
                Zoom()
                e.Handled = True
            End If

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

    Public Overridable Sub FRM__STW4_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' Load closes the window without call parameters or caller name: nothing to save.
            If oCallParams Is Nothing OrElse oCallParams.strPar1 = "" Then Exit Sub

            ' Writes the template path under the section and key that Load reads, keyed by the
            ' caller and the document type.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BS" & oCallParams.strPar1.Substring(2), "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


#End Region

#Region "Cambio Tipo di file"

    ''' <summary>
    ''' A new file type re-derives the output path.
    ''' </summary>
    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try


            SetStato()

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

#End Region

#Region "Campi Modificati"

    ''' <summary>
    ''' Runs on Validated rather than on each keystroke, so the output path follows the template
    ''' once the field is left.
    ''' </summary>
    Public Overridable Sub edModello_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try

            SetStato()

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


#End Region

#Region "Gestione Verifiche preliminari"

    ''' <summary>
    ''' Leaves the result flag False before closing, so the form closes without reporting success.
    ''' </summary>
    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click

        Try

            oCallParams.bPar5 = False
            Me.Close()

        Catch oEX As Exception
            GestError(oEX, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


#End Region

End Class
