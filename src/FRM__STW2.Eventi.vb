' Event handlers for the FRM__STW2 form: load-time setup, closing-time persistence, the F5 zoom,
' field validation and state refresh. Load checks the call parameters in order and closes the form
' at the first missing or invalid one. It then copies them into oCleStwo and DittaCorrente, which
' the other handlers read, and restores saved options before InitControls, GctlApplicaDefaultValue
' and SetStato run. FormClosing writes back the template and PEC choices that Load read. Each
' Validated handler passes its code to a matching oCleStwo validator and shows the description or
' clears the field. Checkbox and combo changes call SetStato again.
#Region " Imports "

Imports SytaVan.CLN__STD

#End Region


Partial Public Class FRM__STW2
  Inherits FRM__CHIL

  ''' <summary>
  ''' F5 entry point: chooses a dialog from the name of the focused control. The template field
  ''' opens a file picker and the output field opens a folder picker. Any other control falls
  ''' through to the standard zoom.
  ''' </summary>
  Public Overridable Sub Zoom()
    Dim ctrl As Control = Nothing

    Try

      ctrl = NTSFindControlFocused(Me)

      Select Case ctrl.Name

        Case edModello.Name

          'Visualizzo la finestra di dialogo con il filtro su ".DOT"
          '==============================================================================
          OpenFileDialog1.InitialDirectory = oCleStwo.GetPathModello(edModello.Text)
          ' The picker starts from the folder that oCleStwo derives from the current template text
          ' and preselects that same text as the file name.
          OpenFileDialog1.FileName = edModello.Text
          OpenFileDialog1.DefaultExt = "*.dot"
          OpenFileDialog1.Filter = "Modelli di Word 97-2003 (*.dot)|*.dot|" & _
                                   "Modelli di Word (*.dotx)|*.dotx|" &
                                   "Modelli openoffice (*.ott)|*.ott|" &
                                   "Tutti i file (*.*)|*.*"

          ' The menu object is handed to the dialog before it is shown. Only an OK result replaces
          ' the template text, so Cancel leaves the field unchanged.
          OpenFileDialog1.oMenu = oMenu
          If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            edModello.Text = OpenFileDialog1.FileName

          End If

        Case edFileout.Name

          'Visualizzo la dir di destinazione
          '==============================================================================

          'Visualizzo dialog con opzione di creazione nuova cartella
          FolderBrowserDialog1.ShowNewFolderButton = True

          'Propago path attuale
          FolderBrowserDialog1.SelectedPath = oCleStwo.GetPathDaGenerare(edModello.Text)

          FolderBrowserDialog1.oMenu = oMenu
          If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            edFileout.Text = FolderBrowserDialog1.SelectedPath

            ' Makes sure the path ends with a backslash so a file name can be appended directly,
            ' for example "C:\Doc" becomes "C:\Doc\".
            If edFileout.Text.Substring(edFileout.Text.Length - 1) <> "\" Then
              edFileout.Text += "\"
            End If
            ' For type "U" the output is folder + file name + the documents' extension, e.g.
            ' "C:\Doc\" & strNomeFile & ".docx" for a .dotx template; otherwise only the folder
            ' is kept.
            If cbTipofile.SelectedValue = "U" Then
              edFileout.Text += oCleStwo.strNomeFile & oCleStwo.RitornaExt(edModello.Text)
            Else
              edFileout.Text = edFileout.Text
            End If

          End If

        Case Else

          NTSCallStandardZoom()

      End Select

      ' Focus goes back to the control that was focused when F5 was pressed, whichever branch ran.
      ctrl.Focus()

    Catch ex As Exception
      ' Like every handler here, exceptions are routed to GestError instead of escaping to the
      ' caller.
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Enables the "send to" controls when the parent is BN__LSEL or all selected rows share one lead;
  ''' otherwise disables them.
  ''' </summary>
  Public Overridable Sub AbilitaFunzioniInvioDocumentoSingolo()

    ' Starts as an empty table so the row-count test below also works when the parent is not
    ' BNCRSTAM and nothing is loaded.
    Dim tblBncrstam As New DataTable

    Try

      If oCleStwo.PrgParent = "BNCRSTAM" Then
        tblBncrstam = oCleStwo.RitornaDatiDaElaborare_Bncrstam(False, ckRuoloDest.Checked, ckDestconruolo.Checked,
                                                                edCodruolo.Text)
      End If

      ' The first branch runs when the parent is BN__LSEL, or when the table has rows and all of
      ' them share the first row's ca_codlead. OrElse keeps Rows(0) from being read on an empty
      ' table. Example: leads 5,5,7 give Select a count of 2, not 3, so the Else branch runs.
      If Not (oCleStwo.PrgParent <> "BN__LSEL" AndAlso (tblBncrstam.Rows.Count <= 0 OrElse tblBncrstam.Select("ca_codlead = " & NTSCInt(tblBncrstam.Rows(0)("ca_codlead"))).Length <> tblBncrstam.Rows.Count)) Then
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
  ''' The guard checks run in a fixed order: parameters present, company code, company valid, caller
  ''' name, record query. Each failure shows its message, closes the form and exits before any state
  ''' is loaded.
  ''' </summary>
  Public Overridable Sub FRM__STW2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Try

      'LA FORM E' STATA CHIAMATA SENZA PARAMETRI (APRENDOLA DAL MENU)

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

      ' DittaCorrente is assigned only after LeggiDatiDitta accepts the code, so the later
      ' per-company settings reads use a checked company.
      If Not oCleStwo.LeggiDatiDitta(oCallParams.Ditta) Then
        oApp.MsgBoxErr(oApp.Tr(Me, 128963545311646013, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))

        Me.Close()
        Exit Sub
      Else
        DittaCorrente = oCallParams.Ditta
      End If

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

      'CARICO LE VARIABILI GLOBALI
      '===================================================================
      oCleStwo.PrgParent = oCallParams.strPar1
      ' The caller name and query are stored before LeggiPercorsi and the per-parent branch, which
      ' read from the same oCleStwo instance.
      oCleStwo.strQuery = oCallParams.strPar2
      oCleStwo.LeggiPercorsi()
      edTestoPost.BackColor = oMenu.oSocialColorBack
      edTestoPost.ForeColor = oMenu.oSocialColorText

      ' Each caller passes a different set of extra parameters, and only these two caller names
      ' are unpacked. Any other caller keeps the oCleStwo defaults.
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
          oCleStwo.nTipoQuery = NTSCInt(oCallParams.dPar1)
          ' strPar5 carries two subjects: characters 1-255 and the rest from 256 on, each trimmed.
          ' A 300-character value gives 255 and 45 characters. A value shorter than 256 leaves
          ' strCa_Oggetto empty, because Mid returns "" past the end.
          oCleStwo.strOp_Oggetto = Mid(oCallParams.strPar5, 1, 255).Trim
          oCleStwo.strCa_Oggetto = Mid(oCallParams.strPar5, 256).Trim
      End Select

      ' The extra option string is stored per caller, keyed by the caller name.
      oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim

      ' The document type is set before InitControls and GctlSetRoules so they run with the type
      ' already known.
      GctlTipoDoc = oCleStwo.strTipork
      lbStatus.Text = ""

      InitControls()

      GctlSetRoules()

      edDtelab.Text = Date.Now.ToShortDateString

      'Propaga ultimo tipo documento elaborato se esiste
      edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")

      'Consenti modifiche
      Dim bConsentiMod As Boolean = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0"))

      'Converti in PDF
      ckConvPdf.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", "0", " ", "0"))

      'Pubblica post
      ckPubblicaPost.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", "0", " ", "0"))
      'Post
      ckPostSoloRuolo.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", "0", ".", "0"))
      ' These post options are stored per company under the program name returned by
      ' LeggiNomeProgr, with "0" or "" as the default when unset.
      edPostRuolo.Text = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", "", ".", "")
      ckAltriRuoli.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", "0", ".", "0"))
      ckModificaPost.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", "0", ".", "0"))
      ' A nonzero saved ConsentiMod value forces the checkbox on and calls GctlSetVisEnab with
      ' False. Otherwise the checkbox starts unchecked.
      If bConsentiMod Then
        GctlSetVisEnab(ckConsentiMod, False)
        ckConsentiMod.Checked = True
      Else
        ckConsentiMod.Checked = False
      End If

      ' Defaults are applied and SetStato runs only after every restored value is in place, so the
      ' control state reflects them.
      GctlApplicaDefaultValue(False)

      SetStato()

      'Imposto default conferma ricezione
      Dim strDefaultNotifica As String
      ' A single space is the "unset" marker for the user-level option. In that case the general
      ' option is used, defaulting to "0" (False).
      strDefaultNotifica = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
      If strDefaultNotifica = " " Then
        ckRicConferm.Checked = CBool(oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0"))
      Else
        ckRicConferm.Checked = CBool(strDefaultNotifica)
      End If

      Dim strUtentePEC As String

      strUtentePEC = ""

      ' The PEC identity is read from the user-level options first and from the general options
      ' only when the first is blank.
      oCleStwo.strPec = oMenu.GetSettingBus("OPZIONIUT", ".", ".", "UtentePEC", "", ".", "")
      If oCleStwo.strPec.Trim = "" Then
        oCleStwo.strPec = oMenu.GetSettingBus("OPZIONI", ".", ".", "UtentePEC", "", ".", "")
      End If


      ' The PEC checkbox is shown only when a PEC user is configured and GetEmailOperatFromUser
      ' returns a non-empty address. That address is appended to the checkbox caption, and the
      ' last saved ckPec state is restored.
      If Not oCleStwo.strPec.Trim = "" Then
        If oCleStwo.GetEmailOperatFromUser(oCleStwo.strPec, strUtentePEC) Then
          If Not strUtentePEC = "" Then
            Me.ckPec.Text = Me.ckPec.Text & strUtentePEC
            Me.ckPec.Visible = True
            ckPec.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "ckPec", "0", " ", "0"))
          End If
        End If
      End If

      If IsBis() Then
        ' Bit 32 of the company's module mask decides whether ckConsentiMod stays. For example, 40
        ' And 32 = 32 keeps it, while 8 And 32 = 0 unchecks and hides it.
        If (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
          ckConsentiMod.Checked = False
          Me.ckConsentiMod.Visible = False
        End If

        ckModifWordAfter.Checked = False
        Me.ckModifWordAfter.Visible = False

        Me.cmdFont.Visible = False

        Me.cmdColore.Visible = False
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

  ''' <summary>
  ''' Calls the publish-post handler directly with Nothing as event args on first activation, so it
  ''' runs against the value restored in Load even if Checked never changed.
  ''' </summary>
  Public Overridable Sub FRM__STW2_ActivatedFirst(sender As Object, e As EventArgs) Handles Me.ActivatedFirst
    Try

      ckPubblicaPost_CheckedChanged(Me, Nothing)

      ' For a user whose SocialUser flag is "N", both the post frame and its tab page are hidden.
      If oApp.User.SocialUser = "N" Then
        'Gestione utente senza social network
        fmPost.Visible = False
        NtsTabPage4.Visible = False
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub FRM__STW2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    Try
      ' Only a plain F5 with no Ctrl, Alt or Shift triggers Zoom. Handled stops further processing
      ' of the key.
      If (e.KeyCode = Keys.F5 And (Not e.Control) And (Not e.Alt) And (Not e.Shift)) Then
        Zoom()
        e.Handled = True
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub FRM__STW2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    Try
      ' The template is saved under a key that includes strTipork, the same key Load reads, so
      ' each document type remembers its own last template.
      oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
      ' ckPec is saved only when it was made visible during Load. It is stored as "-1" or "0",
      ' which NTSCInt turns back into a checked state on the next load.
      If ckPec.Visible Then
        oMenu.SaveSettingBusDitt(DittaCorrente, "BSMGLSAR", "RECENT", ".", "ckPec", If(ckPec.Checked, "-1", "0"), " ", "NS.", "...", "...")
      End If


    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try

  End Sub

  Public Overridable Sub edCodRuolo_Validated(sender As System.Object, e As System.EventArgs) Handles edCodruolo.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      ' Returns early while oCleStwo is not assigned.
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      ' On failure the validator's message is shown and both the code and its description label
      ' are cleared. On success the returned description fills the label.
      If Not oCleStwo.edCodruolo_Validated(NTSCStr(edCodruolo.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edCodruolo.Text = ""
        lbDesruolo.Text = ""
        Exit Sub
      Else
        lbDesruolo.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub cbTipofile_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbTipofile.SelectedValueChanged
    Try
      SetStato()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edOp_Codart_Validated(sender As System.Object, e As System.EventArgs) Handles edOp_Codart.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      If Not oCleStwo.edOp_Codart_Validated(NTSCStr(edOp_Codart.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edOp_Codart.Text = ""
        lbOp_Descodart.Text = ""
        Exit Sub
      Else
        lbOp_Descodart.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edOp_Opinc_Validated(sender As System.Object, e As System.EventArgs) Handles edOp_Opinc.Validated

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      ' An empty field is normalised to a single space. Because of the Trim test, only a non-blank
      ' name reaches ValidaOpnomeInc. A rejected name is left in the field.
      If edOp_Opinc.Text = "" Then
        edOp_Opinc.Text = " "
      End If

      If Not Trim(edOp_Opinc.Text) = "" Then
        If Not oMenu.ValidaOpnomeInc(DittaCorrente, oApp.User.Nome, edOp_Opinc.Text, 0) Then
          Exit Sub
        End If
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edOp_Codtopp_Validated(sender As System.Object, e As System.EventArgs) Handles edOp_Codtopp.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      ' Numeric codes are converted with NTSCInt, and on failure they reset to "0" rather than "",
      ' unlike the text codes above.
      If Not oCleStwo.edOp_Codtopp_Validated(NTSCInt(edOp_Codtopp.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edOp_Codtopp.Text = "0"
        lbOp_Descodtopp.Text = ""
        Exit Sub
      Else
        lbOp_Descodtopp.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edOp_Codperv_Validated(sender As System.Object, e As System.EventArgs) Handles edOp_Codperv.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      If Not oCleStwo.edOp_Codperv_Validated(NTSCInt(edOp_Codperv.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edOp_Codperv.Text = "0"
        lbOp_Descodperv.Text = ""
        Exit Sub
      Else
        lbOp_Descodperv.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edOp_Codcamp_Validated(sender As System.Object, e As System.EventArgs) Handles edOp_Codcamp.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      If Not oCleStwo.edOp_Codcamp_Validated(NTSCInt(edOp_Codcamp.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edOp_Codcamp.Text = "0"
        lbOp_Descodcamp.Text = ""
        Exit Sub
      Else
        lbOp_Descodcamp.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub edCa_Codtaco_Validated(sender As System.Object, e As System.EventArgs) Handles edCa_Codtaco.Validated
    Dim szDes As String = ""
    Dim szMsg As String = ""

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      If Not oCleStwo.edCa_Codtaco_Validated(NTSCInt(edCa_Codtaco.Text), szDes, szMsg) Then
        oApp.MsgBoxErr(szMsg)
        edCa_Codtaco.Text = "0"
        lbCa_Descodtaco.Text = ""
        Exit Sub
      Else
        lbCa_Descodtaco.Text = szDes
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Same pattern as edOp_Opinc: blank becomes a space and is skipped, and only a non-blank name is
  ''' checked with ValidaOpnomeInc.
  ''' </summary>
  Public Overridable Sub edCa_Opincpr_Validated(sender As System.Object, e As System.EventArgs) Handles edCa_Opincpr.Validated

    Try
      If oCleStwo Is Nothing Then
        Exit Sub
      End If

      If edCa_Opincpr.Text = "" Then
        edCa_Opincpr.Text = " "
      End If

      If Not Trim(edCa_Opincpr.Text) = "" Then
        If Not oMenu.ValidaOpnomeInc(DittaCorrente, oApp.User.Nome, edCa_Opincpr.Text, 0) Then
          Exit Sub
        End If
      End If

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Changing the template can change which controls apply, so the form state is recomputed.
  ''' </summary>
  Public Overridable Sub edModello_Validated(sender As System.Object, e As System.EventArgs) Handles edModello.Validated
    Try
      SetStato()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub ckSend_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckSend.CheckedChanged
    Try
      SetStato()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub ckRuoloDest_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ckRuoloDest.CheckedChanged
    Try
      SetStato()

    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  ''' <summary>
  ''' Each of these option toggles only triggers a SetStato recompute.
  ''' </summary>
  Public Overridable Sub ckGeneraOpportun_CheckedChanged(sender As Object, e As EventArgs) Handles ckGeneraOpportun.CheckedChanged
    Try
      SetStato()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

  Public Overridable Sub ckGeneraCract_CheckedChanged(sender As Object, e As EventArgs) Handles ckGeneraCract.CheckedChanged
    Try
      SetStato()
    Catch ex As Exception
      GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
    End Try
  End Sub

End Class
