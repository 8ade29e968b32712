' Event handlers for a form that collects options, generates output files through oCleStwo and
' optionally sends them. cmdProcedi_Click checks the send prerequisite, copies the send target
' into oCleStwo and saves several checkbox states as recent settings. It then calls the generation
' routine chosen by oCleStwo.PrgParent, shows a completion message and finally any send report
' gathered in msg. The other handlers keep the post and PEC controls enabled to match their
' checkboxes, format the rich post text and validate the post role code through oCleStwo. Every
' handler reports exceptions through GestError.
Imports SytaVan.CLN__STD

Partial Public Class FRM__STW2
    Inherits FRM__CHIL

    Public Overridable Sub cmdAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Try
            Me.Close()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click
        Dim msg As String = ""
        Try
            If ckSend.Checked Then
                ' The check runs only when sending is requested and IsBis is set; bit 32 of the
                ' company flags must be on, e.g. flags 40 And 32 = 32 passes while flags 8 And 32
                ' = 0 shows the error and stops before anything is saved or generated.
                If CLN__STD.IsBis AndAlso (oMenu.ModuliSupDittaDitt(DittaCorrente) And 32) = 0 Then
                    oApp.MsgBoxErr(oApp.Tr(Me, 130250909566359494, "Funzione di invio autimatico abilitata solo con modulo 'E-mail integrata' abilitato"))
                    Exit Sub
                End If
            End If
            oCleStwo.strTipoInviaA = cbInviaA.SelectedValue
            oCleStwo.strInviaA = edInviaA.Text
            ' Checkbox states are stored as "-1" or "0" per company, before generation, so they
            ' persist even if generation later fails.
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", If(ckConsentiMod.Checked, "-1", "0"), " ", "NS.", "...", "...")
            oMenu.SaveSettingBusDitt(DittaCorrente, oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConvPdf", If(ckConvPdf.Checked, "-1", "0"), " ", "NS.", "...", "...")
            ' Post options are saved only while the post frame is visible, and without the company
            ' argument used above.
            If fmPost.Visible = True Then
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PubblicaPost", If(ckPubblicaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "SoloRuoloPost", If(ckPostSoloRuolo.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "RuoloPost", edPostRuolo.Text, " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "PostAltriRuoli", If(ckAltriRuoli.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ModificaPost", If(ckModificaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
            End If
            ' The model name is trimmed and lowercased before comparing, so "Model.OTT " also
            ' skips GetWordVersion; any other extension, or none, triggers it.
            If Microsoft.VisualBasic.Right(edModello.Text.Trim(), 4).ToLower <> ".ott" Then
                oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""


            ' Only these two parent programs start a generation; any other value goes straight to
            ' the completion message with msg still empty.
            Select Case oCleStwo.PrgParent
                Case "BN__LSEL"
                    ' PEC is used only when its checkbox is both checked and visible, so a hidden
                    ' box left checked has no effect.
                    oCleStwo.bUsaPec = (ckPec.Checked) And (ckPec.Visible)
                    ' A False result leaves without the completion message. The time text has "."
                    ' and ":" turned into "," before NTSCDec, so "9.30" and "9:30" are both passed
                    ' as "9,30".
                    If Not oCleStwo.GeneraFileBn__lsel(cbTipofile.SelectedValue, edModello.Text.Trim(), edFileout.Text.Trim(), ckModifWordAfter.Checked, edDtelab.Text, ckSend.Checked,
                                               cbSendTipo.SelectedValue, edOggettoInvio.Text, ckRicConferm.Checked, ckAncheAgenti.Checked, msg, ckGeneraOpportun.Checked, ckGeneraCract.Checked, oCleStwo.strElseTipocl,
                                                       ckRuoloDest.Checked, ckDestconruolo.Checked,
                                                       edOp_Oggetto.Text, edOp_Codart.Text, NTSCStr(edOp_Opinc.Text), NTSCInt(edOp_Codperv.Text), NTSCInt(edOp_Codtopp.Text), NTSCInt(edOp_Codcamp.Text),
                                                       NTSCStr(edCa_Oggetto.Text), NTSCInt(edCa_Codtaco.Text), edCa_Dataprev.Text, NTSCDec(edCa_Oraprev.Text.Replace(".", ",").Replace(":", ",")), NTSCStr(edCa_Opincpr.Text),
                                                       oMenu.ModuliDittaDitt(DittaCorrente), oMenu.ModuliExtDittaDitt(DittaCorrente), ckScriviCract.Checked, edCodruolo.Text, ckConsentiMod.Checked,
                                                       oMenu.ModuliSupDittaDitt(DittaCorrente), ckConvPdf.Checked) Then Exit Sub

                    ' Same argument list as the branch above, sent to the routine for this parent
                    ' program.
                    Case "BNCRSTAM"
                        oCleStwo.bUsaPec = (ckPec.Checked) And (ckPec.Visible)
                        If Not oCleStwo.GeneraFileBncrstam(cbTipofile.SelectedValue, edModello.Text.Trim(), edFileout.Text.Trim(), ckModifWordAfter.Checked, edDtelab.Text, ckSend.Checked,
                                                           cbSendTipo.SelectedValue, edOggettoInvio.Text, ckRicConferm.Checked, ckAncheAgenti.Checked, msg, ckGeneraOpportun.Checked, ckGeneraCract.Checked, oCleStwo.strElseTipocl,
                                                           ckRuoloDest.Checked, ckDestconruolo.Checked,
                                                           edOp_Oggetto.Text, edOp_Codart.Text, NTSCStr(edOp_Opinc.Text), NTSCInt(edOp_Codperv.Text), NTSCInt(edOp_Codtopp.Text), NTSCInt(edOp_Codcamp.Text),
                                                           NTSCStr(edCa_Oggetto.Text), NTSCInt(edCa_Codtaco.Text), edCa_Dataprev.Text, NTSCDec(edCa_Oraprev.Text.Replace(".", ",").Replace(":", ",")), NTSCStr(edCa_Opincpr.Text),
                                                           oMenu.ModuliDittaDitt(DittaCorrente), oMenu.ModuliExtDittaDitt(DittaCorrente), ckScriviCract.Checked, edCodruolo.Text, ckConsentiMod.Checked,
                                                           oMenu.ModuliSupDittaDitt(DittaCorrente), ckConvPdf.Checked) Then Exit Sub

                End Select

            oApp.MsgBoxInfo(oApp.Tr(Me, 128963545732591595, "Elaborazione completata"))

            lbStatus.Text = ""
            ' msg comes back from the generation call; an empty string means there is no send
            ' report to show.
            If msg <> "" Then
                ' IsBis shows the report in a plain info box; otherwise the larger scrolling box
                ' is used, which suits long reports.
                If CLN__STD.IsBis Then
                    oApp.MsgBoxInfo(oApp.Tr(Me, 130420321422815075, "Risultato invio automatico documenti") & vbCrLf & msg)
                Else
                    Me.NTSBigBox(msg, oApp.Tr(Me, 130396338514381638, "Risultato invio automatico documenti"), msgBigBoxIcon.NTSInformazione, True, False, False)
                End If
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cbSendTipo_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSendTipo.SelectedValueChanged
        Try
            ' A blank or "S" send type passes ckPec to GctlSetVisEnab with False; every other
            ' value only disables the checkbox.
            If cbSendTipo.SelectedValue = " " Or cbSendTipo.SelectedValue = "S" Then
                GctlSetVisEnab(ckPec, False)
            Else
                ckPec.Enabled = False
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFont.Click
        Try
            ' The dialog opens on the font of the current selection, so pressing OK without
            ' changes leaves the text as it was.
            fdSelectFont.Font = edTestoPost.SelectionFont
            fdSelectFont.ShowApply = True
            If fdSelectFont.ShowDialog() = DialogResult.OK Then
                edTestoPost.SelectionFont = fdSelectFont.Font
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub cmdColore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdColore.Click
        Try
            ' The dialog opens on the current selection color; Cancel leaves the text unchanged.
            cdSelectColor.Color = edTestoPost.SelectionColor
            If cdSelectColor.ShowDialog() = DialogResult.OK Then
                edTestoPost.SelectionColor = cdSelectColor.Color
            End If
            ' Focus returns to the text box whatever the dialog result, so the selection can be
            ' edited further.
            edTestoPost.Focus()
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckPostSoloRuolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPostSoloRuolo.CheckedChanged
        Try
            ' The role code and the other-roles option can be edited only while posting is
            ' restricted to a role.
            ckAltriRuoli.Enabled = ckPostSoloRuolo.Checked
            edPostRuolo.Enabled = ckPostSoloRuolo.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub ckPubblicaPost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPubblicaPost.CheckedChanged
        Try
            ' The post text and its formatting buttons are usable only while publishing is
            ' checked.
            cmdFont.Enabled = ckPubblicaPost.Checked
            cmdColore.Enabled = ckPubblicaPost.Checked
            edTestoPost.Enabled = ckPubblicaPost.Checked
            ckModificaPost.Enabled = ckPubblicaPost.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

    Public Overridable Sub edPostRuolo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edPostRuolo.Validated
        Dim msg As String
        Dim szDes As String = ""
        msg = ""
        Try
            ' Validation can fire before oCleStwo is assigned; in that case the role is neither
            ' checked nor cleared.
            If oCleStwo Is Nothing Then Exit Sub
            ' szDes and msg are passed in and read after the call returns.
            If Not oCleStwo.edCodruolo_Validated(edPostRuolo.Text, szDes, msg) Then
                oApp.MsgBoxErr(msg)
                ' On failure the code and its label are both cleared, so an invalid role is not
                ' kept and later saved as RuoloPost.
                edPostRuolo.Text = ""
                lbPostRuolo.Text = ""

            Else
                ' On success szDes holds the role description.
                lbPostRuolo.Text = szDes
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try
    End Sub

End Class
