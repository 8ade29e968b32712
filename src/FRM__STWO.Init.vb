' Code-behind for a form that produces Word or OpenOffice documents from a model file, one file in
' total or one file per customer/supplier, and can also send them automatically by e-mail or fax.
' Init must run first: it stores the menu, app and parameters, builds the form and creates the
' oCleStwo entity that all other methods depend on. InitControls then fills the option combos and
' sets up each control. SetStato and SetNomeFile keep dependent controls consistent with the
' current options, and Zoom opens file and folder pickers for the model and output fields.
Imports SytaVan.CLN__STD

Partial Public Class FRM__STWO
  Inherits FRM__CHIL

  Public Function Init(ByRef Menu As CLE__MENU _
                     , ByRef Param As CLE__CLDP _
                     , Optional ByVal Ditta As String = "" _
                     , Optional ByRef SharedControls As CLE__EVNT = Nothing _
                     ) As Boolean

    ' The menu, app and call parameters are stored before anything else because the rest of Init
    ' and every later method read them.
    oMenu = Menu
    oApp = oMenu.App
    oCallParams = Param

    ' A non-empty Ditta argument overrides the company; otherwise the app's current company is
    ' used.
    If Ditta <> "" Then
      DittaCorrente = Ditta
    Else
      DittaCorrente = oApp.Ditta
    End If

    GctlTipoDoc = ""
    Me.InitializeComponent()
    ' The designed size becomes the minimum, so the window can grow but never shrink below its
    ' layout.
    Me.MinimumSize = Me.Size


    Dim strMsg As String = ""

    Dim oEnt As Object = Nothing
    ' The entity is created by name at runtime; on failure the error text from NTSIstanziaDll is
    ' shown and Init returns False, leaving oCleStwo unset.
    If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BN__STWO", "BE__STWO", oEnt, strMsg, False, "", "") Then
      oApp.MsgBoxErr(oApp.Tr(Me, 128963551691027286L, "ERRORE in fase di creazione Entity:" & vbCrLf & "|" & strMsg & "|"))
      Return False
    End If
    oCleStwo = CType(oEnt, CLE__STWO)

    bRemoting = Menu.Remoting("BN__STWO", strRemoteServer, strRemotePort)
    ' The handler is attached before oCleStwo.Init, so events the entity raises during its own
    ' initialisation already reach GestisciEventiEntity.
    AddHandler oCleStwo.RemoteEvent, AddressOf GestisciEventiEntity

    If Not oCleStwo.Init(oApp, NTSScript, bRemoting, strRemoteServer, strRemotePort) Then Return False

    Return True
  End Function

  ''' <summary>
  ''' Needs oCleStwo from Init, because the "P" option depends on its strTipork. The whole setup
  ''' sits between the two InitControlsBeginEndInit calls.
  ''' </summary>
  Public Overridable Sub InitControls()
    Me.InitControlsBeginEndInit(Me, False)

    Try
      ' Each combo is bound to a small table: "cod" holds the stored value and "val" the text
      ' shown to the user.
      Dim dtgeneraC As New System.Data.DataTable
      dtgeneraC.Columns.Add("cod", Type.GetType("System.String"))
      dtgeneraC.Columns.Add("val", Type.GetType("System.String"))
      dtgeneraC.Rows.Add(New Object() {"U", "Crea un unico file (*.doc/docx)"})
      dtgeneraC.Rows.Add(New Object() {"M", "Crea un file per ogni cli/forn"})
      ' The "P" option (model presets, reminder number only) is added only when strTipork is "S",
      ' so in other modes cbTipofile offers just "U" and "M".
      If oCleStwo.strTipork = "S" Then dtgeneraC.Rows.Add(New Object() {"P", "Usa preimpostazione modelli (solo sollec. n°)"})
      dtgeneraC.AcceptChanges()
      cbTipofile.DataSource = dtgeneraC
      cbTipofile.ValueMember = "cod"
      cbTipofile.DisplayMember = "val"

      Dim dtinvioTip As New System.Data.DataTable
      dtinvioTip.Columns.Add("cod", Type.GetType("System.String"))
      dtinvioTip.Columns.Add("val", Type.GetType("System.String"))
      ' The code is a single space, not an empty string, and SetStato tests for exactly this
      ' value.
      dtinvioTip.Rows.Add(New Object() {" ", "Come indicato in anagrafica cli/forn"})
      dtinvioTip.Rows.Add(New Object() {"S", "E-mail Internet"})
      dtinvioTip.Rows.Add(New Object() {"X", "Fax service Win XP/2003"})
      dtinvioTip.Rows.Add(New Object() {"N", "Microsoft Fax (mapi)"})
      dtinvioTip.Rows.Add(New Object() {"Z", "Zetafax MAPI"})
      dtinvioTip.Rows.Add(New Object() {"H", "HylaFAX"})
      dtinvioTip.AcceptChanges()
      cbSendTipo.DataSource = dtinvioTip
      cbSendTipo.ValueMember = "cod"
      cbSendTipo.DisplayMember = "val"


      Dim dtinvioA As New System.Data.DataTable
      dtinvioA.Columns.Add("cod", Type.GetType("System.String"))
      dtinvioA.Columns.Add("val", Type.GetType("System.String"))
      dtinvioA.Rows.Add(New Object() {"E", "Invia anche a"})
      dtinvioA.Rows.Add(New Object() {"O", "Invia solo a"})
      dtinvioA.AcceptChanges()
      cbInviaA.DataSource = dtinvioA
      cbInviaA.ValueMember = "cod"
      cbInviaA.DisplayMember = "val"

      ckModifWordAfter.NTSSetParam(oMenu, oApp.Tr(Me, 128963551845250971L, "Consenti di apportare modifiche al documento di Word creato"), "S", "N")
      ckConvPdf.NTSSetParam(oMenu, oApp.Tr(Me, 129821738826231134L, "E-mail: Converti allegati Doc/Docx/Odt in PDF"), "S", "N")
      cbTipofile.NTSSetParam(oApp.Tr(Me, 128963552000412186L, "Tipo di file da generare"))
      edFileout.NTSSetParam(oMenu, oApp.Tr(Me, 128963552039632191L, "File da creare"), 256)
      edModello.NTSSetParam(oMenu, oApp.Tr(Me, 128963552069633151L, "Modello di word da utilizzare"), 256)
      ckAncheAgenti.NTSSetParam(oMenu, oApp.Tr(Me, 128963552105415546L, "Invia anche agli agenti per conoscenza"), "S", "N")
      ckRicConferm.NTSSetParam(oMenu, oApp.Tr(Me, 128963552208075081L, "Ricevi messaggio di conferma spedizione dal sistema"), "S", "N")
      edOggettoInvio.NTSSetParam(oMenu, oApp.Tr(Me, 128963552242607436L, "Oggetto invio automatico"), 500)
      cbSendTipo.NTSSetParam(oApp.Tr(Me, 128963552281827441L, "Tipo di invio automatico"))
      ckSend.NTSSetParam(oMenu, oApp.Tr(Me, 128963552306828241L, "Invia automaticamente tramite"), "S", "N")
      edStrProt.NTSSetParam(oMenu, oApp.Tr(Me, 128963552352142191L, "Serie protocollo"), 10)
      edProtCost.NTSSetParam(oMenu, oApp.Tr(Me, 128963552387455821L, "Numero protocollo costante"), 10, False)
      ' Progressive protocol numbers accept at most 9 digits, in the range 0 to 999999999;
      ' edSolosollec below uses the same limits.
      edProtProg.NTSSetParam(oMenu, oApp.Tr(Me, 128963552414331681L, "Numero protocollo progressivo iniziale"), "0", 9, 0D, 999999999D)
      opProtProgr.NTSSetParam(oMenu, oApp.Tr(Me, 128963552440113756L, "Progressivo da"), "S")
      opProtCostante.NTSSetParam(oMenu, oApp.Tr(Me, 128963552544179586L, "Costante"), "N")
      ' The interest percentage uses the app's discount format and is limited to 0 to 100.
      edPerc.NTSSetParam(oMenu, oApp.Tr(Me, 128963552604650271L, "Percentuale interessi"), oApp.FormatSconti, 6, 0D, 100D)
      ckCalcInt.NTSSetParam(oMenu, oApp.Tr(Me, 128963552641370196L, "Calcola interessi fino al "), "S", "N")
      edDataCalc.NTSSetParam(oMenu, oApp.Tr(Me, 128963552678558886L, "Data per calcolo interessi"), False)
      ckIncrSollec.NTSSetParam(oMenu, oApp.Tr(Me, 128963552705903511L, "Incrementa il numero di solleciti"), "S", "N")
      ckSolosollecito.NTSSetParam(oMenu, oApp.Tr(Me, 128963552736529491L, "Stampa solo sollecito num."), "S", "N")
      edSolosollec.NTSSetParam(oMenu, oApp.Tr(Me, 128963552764186626L, "Numero sollecito"), "0", 9, 0D, 999999999D)
      edDtelab.NTSSetParam(oMenu, oApp.Tr(Me, 128963552793718821L, "Data elaborazione"), False)
      edTipmodel.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963552818563366L, "Tipo modello"), 287)
      ckConsentiMod.NTSSetParam(oMenu, oApp.Tr(Me, 129007656772009761L, "Consenti di modificare o integrare la mail prima del invio"), "S", "N")
      edCodruolo.NTSSetParamTabe(oMenu, oApp.Tr(Me, 128963544701634301L, "Ruolo aziendale"), 249, True)

      cbInviaA.NTSSetParam(oApp.Tr(Me, 130494741907192661L, "Invia A"))
      edInviaA.NTSSetParam(oMenu, oApp.Tr(Me, 130494741907202668L, "Invia A"), 0)

      edModello.NTSForzaVisZoom = True
      edFileout.NTSForzaVisZoom = True

      ' Runs any script hook last, so scripts see the fully configured controls.
      NTSScriptExec("InitControls", Me, Nothing)


    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try


    ' Runs even after an exception, because errors are caught inside the Try above.
    Me.InitControlsBeginEndInit(Me, True)

  End Sub

  Public Overridable Sub AbilitaFunzioniInvioDocumentoSingolo()

    Try
      ' Loads the rows to process using the current reminder filter, then checks whether they all
      ' belong to one account.
      Dim dt As System.Data.DataTable = oCleStwo.RitornaDatiDaElaborare_Bncgstsc(False, ckSolosollecito.Checked, NTSCInt(edSolosollec.Text))
      ' Compares the count of rows whose sc_conto matches the first row with the total. For
      ' example, three rows all with sc_conto 1001 give 3 = 3, so the single-recipient "Invia A"
      ' controls are offered. If one row has 1002, 2 <> 3 and they are disabled. With no rows they
      ' are also disabled.
      If dt.Rows.Count > 0 AndAlso dt.Select("sc_conto = " & NTSCInt(dt.Rows(0)("sc_conto"))).Length = dt.Rows.Count Then
        GctlSetVisEnab(cbInviaA, False)
        GctlSetVisEnab(edInviaA, False)
      Else
        cbInviaA.Enabled = False
        edInviaA.Enabled = False
      End If
    Catch ex As Exception
      CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub SetNomeFile()
    Try
      ' The stored name is cleared first, so it only has a value when a model is set.
      oCleStwo.strNomeFile = ""
      ' For "M" and "P", edFileout holds only the destination folder. Editing the Word document
      ' afterwards is turned off, while automatic sending is left to GctlSetVisEnab.
      If cbTipofile.SelectedValue <> "U" Then
        lbDescPerc.Text = oApp.Tr(Me, 130421140770426641L, "Destinazione")
        If edModello.Text.Trim <> "" Then
          oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
          oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
          edFileout.Text = oCleStwo.strPathFile
        Else
          edFileout.Text = " "
        End If
        ckModifWordAfter.Checked = False
        ckModifWordAfter.Enabled = False
        GctlSetVisEnab(ckSend, False)
      Else
        lbDescPerc.Text = oApp.Tr(Me, 130421140884802373L, "Nome del file")
        ' For "U", the full output path is rebuilt from the model only when the output is empty or
        ' its file name differs from the model's. A name the user typed that matches the model is
        ' kept.
        If (edFileout.Text.Trim = "" Or oCleStwo.GetNomeDaFile(edFileout.Text.Trim) <> oCleStwo.GetNomeDaFile(edModello.Text)) And edModello.Text.Trim <> "" Then
          oCleStwo.strPathFile = oCleStwo.GetPathDaGenerare(edModello.Text)
          oCleStwo.strNomeFile = oCleStwo.GetNomeDaFile(edModello.Text)
          edFileout.Text = oCleStwo.strPathFile & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
        End If
        GctlSetVisEnab(edFileout, False)
        GctlSetVisEnab(ckModifWordAfter, False)
        If ckModifWordAfter.Enabled Then ckModifWordAfter.Checked = True
        ckSend.Checked = False
        ' A single combined file is never sent automatically, so ckSend is forced off here.
        ckSend.Enabled = False
      End If
    Catch ex As Exception
      CLN__STD.GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub SetStato()

    Try

      ' The model type is only meaningful for "P"; for other types it is hidden and reset to "0".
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

      If ckSend.Checked = True Then
        GctlSetVisEnab(cbSendTipo, False)
        GctlSetVisEnab(edOggettoInvio, False)
        GctlSetVisEnab(ckRicConferm, False)
        GctlSetVisEnab(ckAncheAgenti, False)
        GctlSetVisEnab(ckConsentiMod, False)
        GctlSetVisEnab(edCodruolo, False)
        GctlSetVisEnab(ckConvPdf, False)

        ' PEC is only offered for the registry setting (" ") or Internet e-mail ("S"). Fax types
        ' disable it.
        If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
          GctlSetVisEnab(ckPec, False)
        Else
          ckPec.Enabled = False
        End If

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
        edCodruolo.Enabled = False
        cbInviaA.Enabled = False
        edInviaA.Enabled = False
      End If

      If ckCalcInt.Checked = True Then
        GctlSetVisEnab(edDataCalc, False)
        GctlSetVisEnab(edPerc, False)
      Else
        edDataCalc.Enabled = False
        edPerc.Enabled = False
      End If


      If ckSolosollecito.Checked = True Then
        GctlSetVisEnab(edSolosollec, False)
      Else
        edSolosollec.Text = "0"
        edSolosollec.Enabled = False
        ' Without a specific reminder number the "P" option cannot apply, so the file type falls
        ' back to "M".
        If cbTipofile.SelectedValue = "P" Then
          cbTipofile.SelectedValue = "M"
        End If
      End If

      ' The constant and progressive protocol modes exclude each other. The mode that is not
      ' selected has its fields reset: the progressive number to "0" and the series cleared, or
      ' the constant to "0". Choosing constant mode sets the constant to "1".
      If opProtCostante.Checked Then
        edProtProg.Text = "0"
        edProtProg.Enabled = False
        edStrProt.Text = ""
        edStrProt.Enabled = False
        GctlSetVisEnab(edProtCost, False)
        edProtCost.Text = "1"
      Else
        edProtCost.Text = "0"
        edProtCost.Enabled = False
        GctlSetVisEnab(edProtProg, False)
        GctlSetVisEnab(edStrProt, False)
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub


  Public Overridable Sub Zoom()
    Dim oControl As Control = Nothing
    Try
      ' Acts on whichever control has focus. Focus returns to that control after any dialog
      ' closes.
      oControl = NTSFindControlFocused(Me)
      If oControl.Name = edModello.Name Then
        OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
        OpenFileDialog1.FileName = edModello.Text
        OpenFileDialog1.DefaultExt = "*.dot"
        OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|Modelli di Word (*.dotx)|*.dotx|Modelli openoffice (*.ott)|*.ott|Tutti i file (*.*)|*.*"
        OpenFileDialog1.oMenu = oMenu
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
          edModello.Text = OpenFileDialog1.FileName
        End If
      ElseIf oControl.Name = edFileout.Name Then
        FolderBrowserDialog1.ShowNewFolderButton = True
        ' The folder browser starts in the output path derived from the current model.
        FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)
        FolderBrowserDialog1.oMenu = oMenu
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
          edFileout.Text = FolderBrowserDialog1.SelectedPath
          ' A trailing backslash is ensured, so the file name appended below forms a valid path.
          If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
            edFileout.Text += "\"
          End If
          ' In single-file mode the chosen folder is completed with the model-based name and
          ' extension. In the other modes it stays a bare folder, consistent with SetNomeFile.
          If cbTipofile.SelectedValue = "U" Then
            edFileout.Text = edFileout.Text & oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
          Else
            edFileout.Text = edFileout.Text
          End If
        End If
      Else
        ' Any other focused control uses the standard zoom.
        Me.NTSCallStandardZoom()
      End If
      oControl.Focus()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub


End Class
