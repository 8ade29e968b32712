' Event handlers for a form that produces Word documents for records picked by a query handed in
' by a calling program. Load checks the call parameters, passes the company code, the caller's
' name and the query to oCleStwo, then restores the last-used options from per-company and
' per-program settings. Most option changes lead to SetStato, and sometimes SetNomeFile, so
' dependent controls stay in line. cmdProcedi_Click saves the options and hands every field to
' oCleStwo.GeneraFileBncgstsc. FormClosing stores the chosen model and the PEC choice, which Load
' reads back on the next opening.
Imports SytaVan.CLN__STD

Partial Public Class FRM__STWO
    Inherits FRM__CHIL


    Public Overridable Sub FRM__STWO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Each required parameter is checked in turn. On the first failure the form shows an
            ' error, closes and leaves Load, so none of the later setup runs.
            If oCallParams Is Nothing Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553211857201, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.Ditta = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553270140316, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta)"))
                Me.Close()
                Exit Sub
            End If
            ' The company code must also be readable through oCleStwo. DittaCorrente is assigned
            ' only after this succeeds, so every per-company setting below is keyed on a code that
            ' passed this check.
            If oCleStwo.LeggiDatiDitta(oCallParams.Ditta) = False Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553391862961, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Codice ditta |" & oCallParams.Ditta & "| non valido)"))
                Me.Close()
                Exit Sub
            End If
            DittaCorrente = oCallParams.Ditta
            If oCallParams.strPar1 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553537180111, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Nome del programma chiamante)"))
                Me.Close()
                Exit Sub
            End If
            If oCallParams.strPar2 = "" Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128963553597025776, "Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato (Query per la selezione dei record)"))
                Me.Close()
                Exit Sub
            End If
            ' The caller's name and the selection query are stored on oCleStwo before
            ' LeggiPercorsi runs. The extra select text is read from a setting keyed by that same
            ' caller name, so each calling program can have its own value.
            oCleStwo.PrgParent = oCallParams.strPar1
            oCleStwo.strQuery = oCallParams.strPar2
            oCleStwo.strSelectEx = oMenu.GetSettingBus("BN__STWO", "OPZIONI", ".", oCallParams.strPar1, "", " ", "").Trim
            oCleStwo.LeggiPercorsi()

            ' GctlTipoDoc takes the document type only once LeggiDatiDitta and LeggiPercorsi have
            ' run.
            GctlTipoDoc = oCleStwo.strTipork
            lbStatus.Text = ""

            InitControls()

            Me.GctlSetRoules()

            edTestoPost.BackColor = oMenu.oSocialColorBack
            edTestoPost.ForeColor = oMenu.oSocialColorText

            edDtelab.Text = Date.Now.ToShortDateString
            edDataCalc.Text = Date.Now.ToShortDateString
            ' The last model is remembered per company and per document type, as "UltimoModello"
            ' plus strTipork. For example, a strTipork of "A" reads the key "UltimoModelloA", the
            ' same key FormClosing writes.
            edModello.Text = oMenu.GetSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, "", " ", "")

            ' Flags are saved as "-1" or "0", and NTSCInt turns them into a number whose non-zero
            ' value means True. A saved "-1" therefore restores a checked state, and a missing key
            ' falls back to "0".
            Dim bConsentiMod As Boolean = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "0", " ", "0"))
            ckConvPdf.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", "0", " ", "0"))
            ckPubblicaPost.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", "0", " ", "0"))


            ckPostSoloRuolo.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", "0", ".", "0"))
            edPostRuolo.Text = oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", "", ".", "")
            ckAltriRuoli.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", "0", ".", "0"))
            ckModificaPost.Checked = CBool(oMenu.GetSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", "0", ".", "0"))

            ' A saved ConsentiMod forces the checkbox on and hands it to GctlSetVisEnab with
            ' False. Otherwise it starts unchecked.
            If bConsentiMod Then
                Me.GctlSetVisEnab(ckConsentiMod, False)
                Me.ckConsentiMod.Checked = True
            Else
                ckConsentiMod.Checked = False
            End If
            ' Defaults are applied after the saved values are restored. SetNomeFile and SetStato
            ' then run last, so the file name and control states reflect the final values.
            GctlApplicaDefaultValue(False)
            SetNomeFile()
            SetStato()

            ' A single space is the "not set" sentinel for the per-user option. Only in that case
            ' is the general option read, with "0" as its fallback.
            Dim strDefaultNotifica As String = oMenu.GetSettingBus("BSXXCMAI", "OPZIONIUT", ".", "DefaultNotifica", " ", " ", " ")
            If strDefaultNotifica = " " Then
                ckRicConferm.Checked = oMenu.GetSettingBus("BSXXCMAI", "OPZIONI", ".", "DefaultNotifica", "0", " ", "0")
            Else
                ckRicConferm.Checked = strDefaultNotifica
            End If

            ' The PEC user is looked up first in the per-user options and then in the general
            ' ones. The PEC checkbox is shown only if that user resolves to a non-empty operator
            ' e-mail, which is appended to the checkbox caption.
            oCleStwo.strPec = oMenu.GetSettingBus("OPZIONIUT", ".", ".", "UtentePEC", "", ".", "")
            If oCleStwo.strPec.Trim = "" Then oCleStwo.strPec = oMenu.GetSettingBus("OPZIONI", ".", ".", "UtentePEC", "", ".", "")
            If oCleStwo.strPec.Trim <> "" Then
                Dim sEmail As String = ""
                If oCleStwo.GetEmailOperatFromUser(oCleStwo.strPec, sEmail) Then
                    If sEmail <> "" Then
                        ckPec.Text += sEmail
                        ckPec.Visible = True
                        ckPec.Checked = NTSCInt(oMenu.GetSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "ckPec", "0", " ", "0"))
                    End If
                End If
            End If

            ' In the IsBis case, ckConsentiMod is cleared and hidden unless bit 32 of the
            ' company's supplementary module mask is set. The Word-editing, font and colour
            ' controls are always cleared or hidden there.
            If IsBis() Then
                If Not CBool(oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) Then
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


    Public Overridable Sub FRM__STWO_ActivatedFirst(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ActivatedFirst
        Try
            ' The post checkbox handler is run once by hand, with no event args, because Load may
            ' already have set ckPubblicaPost.Checked.
            ckPubblicaPost_CheckedChanged(Me, Nothing)
            ' For a non-social user the post frame is hidden and the form shrinks by its height.
            ' MinimumSize is set first, then Height is set equal to it. For example, a 600-pixel
            ' form with a 150-pixel frame ends 450 pixels high, with its width unchanged.
            If oApp.User.SocialUser = "N" Then
                Me.fmPost.Visible = False
                Me.MinimumSize = New Size(Me.Width, Me.Height - Me.fmPost.Height)
                Me.Height = Me.MinimumSize.Height
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub FRM__STWO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only a bare F5 with no Ctrl, Alt or Shift opens Zoom. Marking the key handled stops
            ' the form from processing it further.
            If e.KeyCode = Keys.F5 And Not e.Control And Not e.Alt And Not e.Shift Then
                Zoom()
                e.Handled = True
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

    Public Overridable Sub FRM__STWO_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' The key matches the one Load reads. The PEC flag is saved only while the checkbox is
            ' visible, so an unavailable PEC never overwrites a choice stored earlier.
            oMenu.SaveSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "UltimoModello" & oCleStwo.strTipork, edModello.Text, " ", "NS.", "...", "...")
            If ckPec.Visible Then oMenu.SaveSettingBusDitt(DittaCorrente, "BSCGSTSC", "RECENT", ".", "ckPec", If(ckPec.Checked, "-1", "0"), " ", "NS.", "...", "...")
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub


    Public Overridable Sub edTipmodelp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edTipmodel.Validated
        Dim strDesc As String = "", strErr As String = ""
        Try
            ' oCleStwo decides whether the model type is valid and supplies its description. On
            ' failure the field falls back to "0" and the label is cleared.
            If oCleStwo Is Nothing Then Exit Sub
            If Not oCleStwo.edTipmodel_Validated(NTSCInt(edTipmodel.Text), strDesc, strErr) Then
                oApp.MsgBoxErr(strErr)
                edTipmodel.Text = "0"
                lbTipmodel.Text = ""
                Exit Sub
            End If
            lbTipmodel.Text = strDesc
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub


    Public Overridable Sub cbTipofile_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTipofile.SelectedValueChanged
        Try

            ' File type "P" is allowed only when ckSolosollecito is checked. Otherwise the value
            ' is reset to "M", which raises this event again. The "M" pass goes through without a
            ' message, so SetNomeFile and SetStato end up running twice.
            If cbTipofile.SelectedValue = "P" And Not ckSolosollecito.Checked Then
                oApp.MsgBoxErr(oApp.Tr(Me, 128259273328680000, "La scelta '|" + cbTipofile.Text + "|' è utilizzabile solo se è selezionato |" + ckSolosollecito.Text + "|"))
                cbTipofile.SelectedValue = "M"
            End If
            SetNomeFile()
            SetStato()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Editing the model only refreshes control states here. The model name itself is persisted in
    ''' FormClosing.
    ''' </summary>
    Public Overridable Sub edModello_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edModello.Validated
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub ckSend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSend.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub ckCalcInt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckCalcInt.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub ckSolosollecito_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckSolosollecito.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    ''' <summary>
    ''' Like the other option handlers, this only recomputes control states through SetStato.
    ''' </summary>
    Public Overridable Sub ckApplicaint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub opProtCostante_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opProtCostante.CheckedChanged
        Try
            SetStato()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub


    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub
    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click

        Dim strMsgMail As String = ""
        Try
            ' Automatic sending in the IsBis case needs the same module-mask bit 32 checked in
            ' Load. When it is missing, processing stops before any setting is saved.
            If ckSend.Checked Then
                If IsBis() AndAlso Not CBool(oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If

            oCleStwo.strTipoInviaA = cbInviaA.SelectedValue
            oCleStwo.strInviaA = edInviaA.Text

            ' These flags are stored as "-1" or "0" under the current company, which is the form
            ' Load reads back with NTSCInt.
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")

            ' The post options are saved only while the post frame is visible. For non-social
            ' users, whose frame is hidden in ActivatedFirst, the values stored earlier stay
            ' untouched.
            If fmPost.Visible Then
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", If(ckPubblicaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", If(ckPostSoloRuolo.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", edPostRuolo.Text, " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", If(ckAltriRuoli.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", If(ckModificaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
            End If

            ' The Word version is queried unless the trimmed model name ends in ".ott", compared
            ' case-insensitively. For example, "Lettera.OTT" skips the query, while "Lettera.dotx"
            ' runs it.
            If Strings.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
                oCleStwo.GetWordVersion()
            End If

            lbStatus.Text = ""
            ' PEC is used only when the checkbox is both checked and visible. A checked but hidden
            ' box, left over from restored settings, does not count.
            oCleStwo.bUsaPec = (ckPec.Checked And ckPec.Visible)


            ' Every option is passed by position, so the argument order must match
            ' GeneraFileBncgstsc's parameter list. strMsgMail is read after the call, so any
            ' result text for automatic sending comes back through it.
            If oCleStwo.GeneraFileBncgstsc(cbTipofile.SelectedValue, edModello.Text.Trim, edFileout.Text.Trim, _
                                               NTSCInt(edTipmodel.Text), ckModifWordAfter.Checked, edDtelab.Text, ckCalcInt.Checked, edDataCalc.Text, ckSolosollecito.Checked, _
                                               NTSCInt(edSolosollec.Text), ckIncrSollec.Checked, ckCalcInt.Checked, NTSCDec(edPerc.Text), _
                                               opProtCostante.Checked, edProtCost.Text, NTSCInt(edProtProg.Text), edStrProt.Text, _
                                               ckSend.Checked, cbSendTipo.SelectedValue, edOggettoInvio.Text, ckRicConferm.Checked, ckAncheAgenti.Checked, strMsgMail, ckConsentiMod.Checked, ckConvPdf.Checked, edCodruolo.Text) Then
                oApp.MsgBoxInfo(oApp.Tr(Me, 128963553766093686, "Elaborazione completata"))
                lbStatus.Text = ""
                ' The send report is shown only if the call returned text. The IsBis case uses a
                ' plain info box, and the others use the larger NTSBigBox.
                If strMsgMail <> "" Then
                    If IsBis() Then
                        oApp.MsgBoxInfo(oApp.Tr(Me, 130396336837795665, "Risultato invio automatico documenti") + vbCrLf + strMsgMail)
                    Else
                        Me.NTSBigBox(strMsgMail, oApp.Tr(Me, 130396336965029950, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSNessuna, True, False, False)
                    End If
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub cbSendTipo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSendTipo.SelectedValueChanged
        Try
            ' A blank or "S" send type passes ckPec to GctlSetVisEnab with False. Any other type
            ' only sets ckPec.Enabled to False.
            If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
                Me.GctlSetVisEnab(ckPec, False)
            Else
                ckPec.Enabled = False
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub edCodRuolo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCodruolo.Validated
        Dim strDesc As String = "", strErr As String = ""
        Try
            If oCleStwo Is Nothing Then Exit Sub
            ' The role code is uppercased before validation, so the check and the stored value
            ' both use the uppercase form. On failure the code and its description are cleared.
            edCodruolo.Text = edCodruolo.Text.ToUpper
            If Not oCleStwo.edCodruolo_Validated(NTSCStr(edCodruolo.Text), strDesc, strErr) Then
                oApp.MsgBoxErr(strErr)
                edCodruolo.Text = ""
                lbDesruolo.Text = ""
                Exit Sub
            End If
            lbDesruolo.Text = strDesc
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub


    Public Overridable Sub cmdFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        Try
            ' The dialog starts from the current selection's font and also offers an Apply button.
            ' The chosen font is applied to the selection only when the dialog returns OK.
            fdSelectFont.Font = edTestoPost.SelectionFont
            fdSelectFont.ShowApply = True
            If fdSelectFont.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edTestoPost.SelectionFont = fdSelectFont.Font
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub
    Public Overridable Sub cmdColore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdColore.Click
        Try
            cdSelectColor.Color = edTestoPost.SelectionColor
            If cdSelectColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edTestoPost.SelectionColor = cdSelectColor.Color
            End If
            ' Focus goes back to the post text whether or not a colour was chosen, so the user can
            ' keep editing the selection.
            edTestoPost.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try

    End Sub

    Public Overridable Sub ckPostSoloRuolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPostSoloRuolo.CheckedChanged
        Try
            ' The role field and the other-roles option are usable only while posting is limited
            ' to a role.
            ckAltriRuoli.Enabled = ckPostSoloRuolo.Checked
            edPostRuolo.Enabled = ckPostSoloRuolo.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)

        End Try
    End Sub

End Class
