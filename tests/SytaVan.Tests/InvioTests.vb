''' <summary>Sending and publishing the documents of a run (shared by the windows), through FRM__STWO.</summary>
Public Class InvioTests
    Const QUERY As String = "SELECT * FROM scaden WHERE codditt = 'PROVA'"

    ''' <summary>Reminders one file per account, sent by strTipo; Imposta sets the other options.</summary>
    Private Shared Sub Invia(ByVal amb As Ambiente, ByVal strTipo As String, ByVal Imposta As Action(Of Object), Optional ByVal strQuery As String = QUERY)
        ' The window opens as the start command opens it, with BNCGSTSC as the program and the
        ' run's query. The fixed options are set first and Imposta runs last, so a test can
        ' override any of them, such as the edit option, before the run starts.
        Dim frm As Object = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", strQuery))
        frm.edModello.Text = Path.Combine(amb.Modelli, "sollecito.dot")
        frm.cbTipofile.SelectedValue = "M"
        ' The output path ends with a backslash. The tests expect one file per account inside that
        ' folder, named like sollecito_1001.doc.
        frm.edFileout.Text = Path.Combine(amb.Dir, "out") & "\"
        frm.ckSend.Checked = True
        frm.cbSendTipo.SelectedValue = strTipo
        frm.edOggettoInvio.Text = "Sollecito di pagamento"
        ' Editing before sending is off by default, so the run sends directly. Only the edit test
        ' turns it back on, through Imposta.
        frm.ckConsentiMod.Checked = False
        Imposta(frm)
        frm.cmdProcedi.PerformClick()
    End Sub

    ''' <summary>
    ''' This reads every .eml file in the Posta folder of the working folder. The texts are sorted
    ''' by content, so index 0 does not depend on file names. A missing folder, as after a run that
    ''' mailed nothing, gives an empty array instead of an exception.
    ''' </summary>
    Private Shared Function Email(ByVal amb As Ambiente) As String()
        Dim strDir As String = Path.Combine(amb.Dir, "Posta")
        If Not Directory.Exists(strDir) Then Return {}
        Return Directory.GetFiles(strDir, "*.eml").Select(Function(f) File.ReadAllText(f)).OrderBy(Function(s) s).ToArray
    End Function

    <Fact>
    Public Sub CanaleDellAnagraficaEmailEFax()
        Using amb As New Ambiente
            ' With a blank send type and the confirmation request on, the test expects three
            ' things: a single e-mail with the document attached and a notification header
            ' addressed to the sender; two files in the Fax folder; and exactly one .txt among
            ' them, carrying the fax number.
            Invia(amb, " ", Sub(frm) frm.ckRicConferm.Checked = True)
            Dim aMail() As String = Email(amb)
            Assert.Single(aMail)
            Assert.Contains("To: amministrazione@rossi.example", aMail(0))
            Assert.Contains("Subject: Sollecito di pagamento", aMail(0))
            Assert.Contains("sollecito_1001.doc", aMail(0))
            Assert.Contains("Disposition-Notification-To: admin@prova.example", aMail(0))
            Dim aFax() As String = Directory.GetFiles(Path.Combine(amb.Dir, "Fax"))
            Assert.Equal(2, aFax.Length)
            Assert.Contains("numero: 010555222", File.ReadAllText(aFax.Single(Function(f) f.EndsWith(".txt"))))
            Assert.Contains("inviato via fax al 010555222", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub RuoloAgenteEContoSenzaIndirizzo()
        Using amb As New Ambiente
            ' Agents are included and the role is set to AMM. The mail goes to the role's address
            ' with the agent in copy. The second account has no address, so it only gets a log
            ' line and no mail.
            Invia(amb, "S", Sub(frm)
                                frm.ckAncheAgenti.Checked = True
                                frm.edCodruolo.Text = "AMM"
                            End Sub)
            Dim aMail() As String = Email(amb)
            Assert.Single(aMail)
            Assert.Contains("To: anna.rossi@rossi.example", aMail(0))
            Assert.Contains("Cc: luca.neri@agenti.example", aMail(0))
            Assert.Contains("Conto 1002 (sollecito_1002.doc): nessun indirizzo e-mail, documento non inviato", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub InviaAncheAEInviaSoloA()
        Using amb As New Ambiente
            ' Limiting the query to one account makes Email(amb)(0) the only message of each run.
            Dim strUnConto As String = QUERY & " AND sc_conto = 1001"
            Invia(amb, "S", Sub(frm)
                                ' E appends the typed address to the account's own recipient, so
                                ' the To line lists both, separated by a comma.
                                frm.cbInviaA.SelectedValue = "E"
                                frm.edInviaA.Text = "ufficio@prova.example"
                            End Sub, strUnConto)
            Assert.Contains("To: amministrazione@rossi.example, ufficio@prova.example", Email(amb)(0))
            ' The Posta folder is removed between the two runs, so the next assert reads only the
            ' second message.
            Directory.Delete(Path.Combine(amb.Dir, "Posta"), True)
            Invia(amb, "S", Sub(frm)
                                frm.cbInviaA.SelectedValue = "O"
                                frm.edInviaA.Text = "ufficio@prova.example"
                            End Sub, strUnConto)
            ' O replaces the recipients. The CrLf in the expected text checks that the To line
            ' ends right after the typed address.
            Assert.Contains("To: ufficio@prova.example" & vbCrLf, Email(amb)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ModificaPrimaDellInvioNonInviaEPubblicaUnPostPerDocumento()
        Using amb As New Ambiente
            ' With editing before sending allowed, nothing is mailed. The log shows the send
            ' window with one row per account instead. Publishing is also on, so there must be two
            ' post windows, one per document, and the post text is RTF.
            Invia(amb, "S", Sub(frm)
                                frm.ckConsentiMod.Checked = True
                                frm.ckPubblicaPost.Checked = True
                                frm.edTestoPost.Text = "Solleciti inviati"
                            End Sub)
            Assert.Empty(Email(amb))
            Assert.Contains("BNEMWMAI (FRMEMWMAI)" & vbCrLf & "1001 | amministrazione@rossi.example |  | Sollecito di pagamento | ", amb.Log)
            Assert.Equal(2, SytaVan.CLE__APP.Registro.Where(Function(s) s.Contains("BNXXSOCI (FRMXXNEWP)")).Count)
            Assert.Contains("sollecito_1002.doc" & vbCrLf & "testo: {\rtf", amb.Log)
        End Using
    End Sub

    ''' <summary>A window with the query and the parameters of its start command.</summary>
    Private Shared Function Par(ByVal strProg As String, ByVal strQuery As String, ByVal strPar3 As String, ByVal dPar1 As Decimal) As SytaVan.CLE__CLDP
        ' This is Ambiente.Par plus strPar3 and dPar1, so each window in the loop below gets the
        ' parameters listed for it.
        Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", strProg, strQuery)
        oPar.strPar3 = strPar3
        oPar.dPar1 = dPar1
        Return oPar
    End Function

    <Fact>
    Public Sub PecEModificaDellaMailRestanoComeScelteERiaprendoTornano()
        ' The order query joins heads and lines on the company only. Type, year, series and number
        ' are matched in the WHERE clause.
        Const ORDINI As String = "SELECT * FROM testord JOIN movord USING (codditt) WHERE codditt = 'PROVA' AND mo_tipork = td_tipork AND mo_anno = td_anno AND mo_serie = td_serie AND mo_numord = td_numord"
        Using amb As New Ambiente
            ' A PEC user is stored for the operator before any window opens.
            amb.Menu.SaveSettingBus("OPZIONIUT", ".", ".", "UtentePEC", "mario", " ", "NS.", "...", "...")
            ' Each tuple holds the window, program, query, strPar3, dPar1, and whether the PEC
            ' check box is set and checked again after reopening. Each of the four programs
            ' appears with its full window and its _F window.
            For Each f In {("FRM__STWO", "BNCGSTSC", QUERY, "", 0D, True), ("FRM__STWO_F", "BNCGSTSC", QUERY, "", 0D, False),
                           ("FRM__STW1", "BNMGLSAR", "SELECT * FROM artico WHERE codditt = 'PROVA'", "", 0D, True),
                           ("FRM__STW1_F", "BNMGLSAR", "SELECT * FROM artico WHERE codditt = 'PROVA'", "", 0D, False),
                           ("FRM__STW2", "BNCRSTAM", "SELECT * FROM leads WHERE codditt = 'PROVA'", "1", 0D, True),
                           ("FRM__STW2_F", "BNCRSTAM", "SELECT * FROM crmacti WHERE codditt = 'PROVA'", "", 2D, False),
                           ("FRM__STW3", "BNORGSOR", ORDINI, "O", 0D, True), ("FRM__STW3_F", "BNORGSOR", ORDINI, "O", 0D, False)}
                Dim frm As Object = amb.Apri(f.Item1, Par(f.Item2, f.Item3, f.Item4, f.Item5))
                frm.ckSend.Checked = True
                frm.ckConsentiMod.Checked = False
                ' After SetStato, the edit option must still be off as the test left it.
                frm.SetStato()
                Assert.False(frm.ckConsentiMod.Checked, f.Item1)
                If f.Item6 Then frm.ckPec.Checked = True
                ' The edit option is stored directly in the company settings, under the program
                ' name the window reports and the RECENT section, while the window is still open.
                amb.Menu.SaveSettingBusDitt("PROVA", frm.oCleStwo.LeggiNomeProgr(), "RECENT", ".", "ConsentiMod", "-1", " ", "NS.", "...", "...")
                frm.Close()
                ' A new instance is opened with the same parameters. Its check boxes can only come
                ' from what was stored, not from the closed window.
                frm = amb.Apri(f.Item1, Par(f.Item2, f.Item3, f.Item4, f.Item5))
                Assert.True(frm.ckConsentiMod.Checked, f.Item1)
                If f.Item6 Then Assert.True(frm.ckPec.Checked, f.Item1)
                frm.Close()
            Next
        End Using
    End Sub
End Class
