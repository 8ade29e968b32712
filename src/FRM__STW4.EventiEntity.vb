' Exposes read-only module counts backed by private fields and handles remote entity events for
' the form. GestisciEventiEntity splits the event type on "|" and handles each token by its first
' ten characters. Progress tokens update the status label. A mail token opens the e-mail child
' form with the shared mail table. A publish token opens one post form per row of the publish
' table and collects the rows whose post was not published.
Partial Public Class FRM__STW4
    Inherits FRM__CHIL

#Region " Windows Form Designer generated code "

#End Region


#Region "Dichiarazioni"

    ''' <summary>
    ''' Each property just returns its matching _P field, with no setter, so values change only
    ''' where those fields are written.
    ''' </summary>
    Public ReadOnly Property Moduli() As Integer
        Get
            Moduli = Moduli_P
        End Get
    End Property
    Public ReadOnly Property ModuliExt() As Integer
        Get
            ModuliExt = ModuliExt_P
        End Get
    End Property
    Public ReadOnly Property ModuliSup() As Integer
        Get
            ModuliSup = ModuliSup_P
        End Get
    End Property
    Public ReadOnly Property ModuliSupExt() As Integer
        Get
            ModuliSupExt = ModuliSupExt_P
        End Get
    End Property
    Public ReadOnly Property ModuliPtn() As Integer
        Get
            ModuliPtn = ModuliPtn_P
        End Get
    End Property
    Public ReadOnly Property ModuliPtnExt() As Integer
        Get
            ModuliPtnExt = ModuliPtnExt_P
        End Get
    End Property
#End Region

#Region "Eventi"
    ''' <summary>
    ''' Does nothing unless IsMyThrowRemoteEvent is true, and the base handler always runs before
    ''' any token is handled.
    ''' </summary>
    Public Overrides Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As SytaVan.NTSEventArgs)
        Dim I As Integer
        Dim J As Integer
        Dim ArrEventi() As String
        Dim oCLDPRT As CLE__CLDP
        Dim strErroriPost As String

        If Not IsMyThrowRemoteEvent() Then Exit Sub
        MyBase.GestisciEventiEntity(sender, e)
        Try
            ArrEventi = e.TipoEvento.Split("|"c)
            For I = 0 To ArrEventi.Length - 1
                ' PadRight(10) stops Substring(0, 10) from throwing on tokens shorter than ten
                ' characters; for example "PRINTWORD:12" matches "PRINTWORD:" and Substring(10)
                ' gives "12" for the label.
                Select Case ArrEventi(I).PadRight(10).Substring(0, 10)
                    Case "PRINTWORD:"
                        lbStatus.Text = oApp.Tr(Me, 128963546311508960, "Elaborazione record ") & ArrEventi(I).Substring(10)
                        ' Refresh repaints at once so the label shows progress while the work
                        ' continues.
                        Me.Refresh()
                    Case "SENDDOC__:"
                        lbStatus.Text = oApp.Tr(Me, 128843405735928180, "Invio documento ") & ArrEventi(I).Substring(10)
                        Me.Refresh()
                    Case "APRIWMAI_:"
                        'Precompilazione oggetti BN__STWO x la new WMAI
                        oCLDPRT = New CLE__CLDP
                        ' The mail table goes in ctlPar1 and all five flags are set true before
                        ' the mail form opens.
                        oCLDPRT.ctlPar1 = oCleStwo.dttWmai
                        oCLDPRT.bPar1 = True
                        oCLDPRT.bPar2 = True
                        oCLDPRT.bPar3 = True
                        oCLDPRT.bPar4 = True
                        oCLDPRT.bPar5 = True
                        oMenu.RunChild("SytaVan", "FRMEMWMAI", oApp.Tr(Me, 130420316876067226, "Invio e-mail"), DittaCorrente, "", "BNEMWMAI", oCLDPRT, "", True, True)
                    Case "PUBBLICA_:"
                        If ckPubblicaPost.Checked Then

                            'chiusura word
                            If ckModifWordAfter.Checked Then
                                oApp.MsgBoxExclamation(oApp.Tr(Me, 130420317731072698, "Chiudere Microsoft WORD e questa finestra al termine delle modifiche da eseguire su word per far partire l'invio automatico del file"))
                            End If

                            'Invio post
                            strErroriPost = ""
                            ' Each publish row gets a fresh parameter object carrying its file,
                            ' the RTF text of edTestoPost and the row itself.
                            For J = 0 To oCleStwo.dttPubblica.Rows.Count - 1
                                oCLDPRT = New CLE__CLDP
                                oCLDPRT.strPar1 = NTSCStr(oCleStwo.dttPubblica.Rows(J).Item("file"))
                                edTestoPost.SelectAll()
                                oCLDPRT.strPar3 = edTestoPost.SelectedRtf
                                oCLDPRT.ctlPar1 = oCleStwo.dttPubblica.Rows(J)
                                oCLDPRT.bPar1 = Not ckModificaPost.Checked
                                ' The role fields are filled only when ckPostSoloRuolo is checked;
                                ' otherwise strPar4 and bPar2 keep their defaults.
                                If (ckPostSoloRuolo.Checked) Then
                                    oCLDPRT.strPar4 = edPostRuolo.Text
                                    oCLDPRT.bPar2 = ckAltriRuoli.Checked
                                End If
                                oMenu.RunChild("SytaVan", "FRMXXNEWP", "", DittaCorrente, "", "BNXXSOCI", oCLDPRT, "", True, True)
                                ' RunChild returns after the post form closes; bPar5 set true then
                                ' marks that row's conto as having no relations.
                                If oCLDPRT.bPar5 Then
                                    strErroriPost &= oApp.Tr(Me, 130420318381389360, "Per il conto |" & NTSCStr(oCleStwo.dttPubblica.Rows(J).Item("conto")) & "| non sono state trovate relazioni. Post non pubblicato." & vbCrLf)
                                End If
                            Next
                            ' All failures appear in one warning after the loop; an empty table or
                            ' no failures shows nothing.
                            If strErroriPost <> "" Then oApp.MsgBoxExclamation(strErroriPost)


                        End If
                End Select
            Next


        Catch ex As Exception
            ' An exception ends the loop, so any remaining tokens are not handled.
            GestError(ex, Me, "", oApp.InfoError, oApp.ErrorLogFile, True)
        End Try

    End Sub
#End Region


End Class
