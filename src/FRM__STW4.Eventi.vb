' Collects the export options entered on this child form and hands them to
' oCleStwo.GeneraFileBnpmprog, which produces the output file from the chosen model. The other
' handlers keep the inputs consistent beforehand: code fields are checked against database tables
' and show their description in the matching lbXx label, series fields are trimmed to their
' allowed length, and post options switch their dependent controls on or off. The form shares
' oCleStwo, oMenu and oApp with the rest of the class. Closing the form with oCallParams.bPar5 set
' to True happens only after a successful generation.
Imports SytaVan.CLN__STD
Imports System.Data.OleDb
Imports SytaVan.CLSUtility
Partial Public Class FRM__STW4
    Inherits FRM__CHIL

#Region "Dichiarazione variabili"

#End Region


#Region "Eventi"

    ''' <summary>
    ''' Runs the whole export: it saves the post preferences, works out the estimate type and
    ''' reference protocol, and then calls the generator. The form closes only when the generator
    ''' returns True.
    ''' </summary>
    Public Overridable Sub cmdProcedi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdProcedi.Click

        Dim iNumRif As Integer
        Dim iAnnoRif As Integer
        Dim sSerieRif As String
        Dim sTipoprev As String = ""

        Try

            ' Post preferences are saved only while the post frame is visible, as the strings "-1"
            ' or "0" under the RECENT section, so a hidden frame leaves earlier saved values
            ' untouched.
            If fmPost.Visible Then
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr, "RECENT", ".", "PubblicaPost", If(ckPubblicaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr, "RECENT", ".", "SoloRuoloPost", If(ckPostSoloRuolo.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr, "RECENT", ".", "RuoloPost", edPostRuolo.Text, " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr, "RECENT", ".", "PostAltriRuoli", If(ckAltriRuoli.Checked, "-1", "0"), " ", "NS.", "...", "...")
                oMenu.SaveSettingBus(oCleStwo.LeggiNomeProgr, "RECENT", ".", "ModificaPost", If(ckModificaPost.Checked, "-1", "0"), " ", "NS.", "...", "...")
            End If

            ' The test trims the text and lowercases it, so "Modello.OTT " gives ".ott" and the
            ' Word version lookup is skipped; any other ending, such as ".dotx", runs it.
            If Microsoft.VisualBasic.Right(edModello.Text.Trim, 4).ToLower <> ".ott" Then
                'apertura doc template d'origine e individuazione versione word
                oCleStwo.GetWordVersion()
            End If
            lbStatus.Text = ""
            ' The wait cursor is also reset in the Finally block, so an exception thrown by the
            ' generator cannot leave it stuck.
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' The estimate type maps opTipoprev2 to "", opTipoprev0 to "INTERNA" and opTipoprev1 to
            ' "ESTERNA". If no option is checked, the value stays "".
            If opTipoprev2.Checked Then
                sTipoprev = ""
            Else
                If opTipoprev0.Checked Then
                    sTipoprev = "INTERNA"
                Else
                    If opTipoprev1.Checked Then
                        sTipoprev = "ESTERNA"
                    End If
                End If
            End If
            ' The first option reads year, number and series from the first group of fields and
            ' the second option from the second group. With neither option checked, zero and an
            ' empty series are passed.
            If opProt1.Checked Then
                iAnnoRif = NTSCInt(edAnno.Text)
                iNumRif = NTSCInt(edNumero.Text)
                sSerieRif = edSerie.Text
            Else
                If opProt2.Checked Then
                    iAnnoRif = NTSCInt(edAnno1.Text)
                    iNumRif = NTSCInt(edNumero1.Text)
                    sSerieRif = edSerie1.Text
                Else
                    iAnnoRif = 0
                    iNumRif = 0
                    sSerieRif = ""
                End If
            End If

            ' The status check boxes are passed one by one, c0 to c4 and then p0 to p5, so their
            ' order must match the generator's parameter list. A False result only restores the
            ' cursor and returns, leaving the form open with no message shown here.
            If Not oCleStwo.GeneraFileBnpmprog(cbTipofile.SelectedValue, edModello.Text.Trim, edFileout.Text.Trim,
                    ckModifWordAfter.Checked, edDtelab.Text,
                    NTSCInt(edCommDa.Text), NTSCInt(edCommA.Text), NTSCInt(edCliente.Text), edTcomm.Text,
                    ckStatoc0.Checked, ckStatoc1.Checked, ckStatoc2.Checked, ckStatoc3.Checked, ckStatoc4.Checked,
                    sTipoprev, ckStatop0.Checked, ckStatop1.Checked, ckStatop2.Checked, ckStatop3.Checked,
                    ckStatop4.Checked, ckStatop5.Checked, iAnnoRif, iNumRif, sSerieRif, edDtelab.Text) Then
                Me.Cursor = System.Windows.Forms.Cursors.Default
                Return
            End If

            Me.Cursor = System.Windows.Forms.Cursors.Default

            ' The success message and the bPar5 flag are reached only when generation returns
            ' True. The False and exception paths leave bPar5 unchanged.
            oApp.MsgBoxInfo(oApp.Tr(Me, 128963547786541913, "Elaborazione completata"))
            lbStatus.Text = ""
            oCallParams.bPar5 = True
            Close()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' When the field's text converts to zero through NTSCInt, the label is cleared and no lookup
    ''' runs. Otherwise the code is looked up in COMMESS for the current company. On an invalid
    ''' code, an error is shown but both the field and its label keep their previous contents.
    ''' </summary>
    Public Overridable Sub edCommDa_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCommDa.Validated

        Dim sDescr As String = ""

        Try

            If NTSCInt(edCommDa.Text) = 0 Then
                lbXxCommDa.Text = ""
                Exit Sub
            End If

            If Not oMenu.ValCodiceDb(edCommDa.Text, DittaCorrente, "COMMESS", "N", sDescr, Nothing,
                                     "", "", "") Then

                oApp.MsgBoxErr(oApp.Tr(Me, 129491683900017858, "Codice commessa non corretto"))

            Else
                lbXxCommDa.Text = sDescr
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    ''' <summary>
    ''' Applies the same check to the upper end of the job range, with its own translation key.
    ''' Nothing here compares it with the lower end.
    ''' </summary>
    Public Overridable Sub edCommA_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCommA.Validated

        Dim sDescr As String = ""

        Try

            If NTSCInt(edCommA.Text) = 0 Then
                lbXxCommA.Text = ""
                Exit Sub
            End If

            If Not oMenu.ValCodiceDb(edCommA.Text, DittaCorrente, "COMMESS", "N", sDescr, Nothing,
                                     "", "", "") Then

                oApp.MsgBoxErr(oApp.Tr(Me, 129491685321457540, "Codice commessa non corretto"))

            Else
                lbXxCommA.Text = sDescr
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    ''' <summary>
    ''' Same pattern as the job fields, but the code is looked up in ANAGRA and the found
    ''' description goes into lbXxCliente.
    ''' </summary>
    Public Overridable Sub edCliente_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edCliente.Validated

        Dim sDescr As String = ""

        Try

            If NTSCInt(edCliente.Text) = 0 Then
                lbXxCliente.Text = ""
                Exit Sub
            End If

            If Not oMenu.ValCodiceDb(edCliente.Text, DittaCorrente, "ANAGRA", "N", sDescr, Nothing,
                                     "", "", "") Then

                oApp.MsgBoxErr(oApp.Tr(Me, 129491685290285540, "Codice cliente non corretto"))

            Else
                lbXxCliente.Text = sDescr
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    ''' <summary>
    ''' Same pattern against TABTCOM. Because the zero test uses NTSCInt, a job type that converts
    ''' to zero clears the label and is never looked up.
    ''' </summary>
    Public Overridable Sub edTcomm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edTcomm.Validated

        Dim sDescr As String = ""

        Try

            If NTSCInt(edTcomm.Text) = 0 Then
                lbXxTcomm.Text = ""
                Exit Sub
            End If

            If Not oMenu.ValCodiceDb(edTcomm.Text, DittaCorrente, "TABTCOM", "N", sDescr, Nothing,
                                     "", "", "") Then

                oApp.MsgBoxErr(oApp.Tr(Me, 129491686198170040, "Codice tipo comm. non corretto"))

            Else
                lbXxTcomm.Text = sDescr
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub edSerie_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edSerie.Validated

        Dim sSerie As String = ""

        Try
            ' The text is written back only when TestSerieMaxLen returns something different, so
            ' an already valid series leaves Text unchanged.
            sSerie = TestSerieMaxLen(edSerie.Text, False)
            If sSerie <> edSerie.Text Then
                edSerie.Text = sSerie
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub edSerie1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edSerie1.Validated

        Dim sSerie As String = ""

        Try
            ' Same adjustment as for the first series, applied to the series of the second
            ' reference protocol.
            sSerie = TestSerieMaxLen(edSerie1.Text, False)
            If sSerie <> edSerie1.Text Then
                edSerie1.Text = sSerie
            End If
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub cmdFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFont.Click

        Try

            ' The dialog opens on the font of the current selection, and only an OK result applies
            ' the chosen font back to that selection.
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

            ' The dialog is seeded with the selection's current color. Focus goes back to the text
            ' box whether or not a color was chosen, so the selection stays active for further
            ' formatting.
            cdSelectColor.Color = edTestoPost.SelectionColor
            If cdSelectColor.ShowDialog() = Windows.Forms.DialogResult.OK Then
                edTestoPost.SelectionColor = cdSelectColor.Color
            End If
            edTestoPost.Focus()

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub ckPostSoloRuolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPostSoloRuolo.CheckedChanged

        Try

            ' The role field and the other-roles option are usable only while the "role only"
            ' option is checked.
            ckAltriRuoli.Enabled = ckPostSoloRuolo.Checked
            edPostRuolo.Enabled = ckPostSoloRuolo.Checked
        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub ckPubblicaPost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckPubblicaPost.CheckedChanged

        Try

            ' Font, color, post text and the edit-post option all follow the publish check box, so
            ' they stay disabled while nothing is being published.
            cmdFont.Enabled = ckPubblicaPost.Checked
            cmdColore.Enabled = ckPubblicaPost.Checked
            edTestoPost.Enabled = ckPubblicaPost.Checked
            ckModificaPost.Enabled = ckPubblicaPost.Checked

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub


    Public Overridable Sub edPostRuolo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles edPostRuolo.Validated

        Dim sErrore As String = ""
        Dim sDecodifica As String = ""

        Try
            ' Validation is skipped while oCleStwo is not yet assigned, so the event can fire
            ' during setup without failing.
            If oCleStwo Is Nothing Then Return
            ' The role check and its error text come from oCleStwo. Unlike the code handlers
            ' above, a failed check clears both the field and its label, so an invalid role is
            ' never kept.
            If Not oCleStwo.edCodruolo_Validated(edPostRuolo.Text, sDecodifica, sErrore) Then
                oApp.MsgBoxErr(sErrore)
                edPostRuolo.Text = ""
                lbPostRuolo.Text = ""
            Else
                lbPostRuolo.Text = sDecodifica
            End If

        Catch ex As Exception
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub

#End Region

End Class
