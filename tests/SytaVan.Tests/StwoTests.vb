''' <summary>Payment reminders (BN__STWO): FRM__STWO and FRM__STWO_F as the shell opens them for BNCGSTSC.</summary>
Public Class StwoTests
    ''' <summary>
    ''' The query selects every due item of PROVA; the window groups them by account.
    ''' </summary>
    Const QUERY As String = "SELECT * FROM scaden WHERE codditt = 'PROVA'"

    ''' <summary>Opens the window, sets the options (Imposta, after the file type), then Procedi.</summary>
    Private Shared Function Procedi(ByVal amb As Ambiente, ByVal strForm As String, ByVal strTipo As String, ByVal strOut As String,
                                    Optional ByVal Imposta As Action(Of Object) = Nothing) As Object
        ' Imposta runs after these defaults, so it can override any of them (template, file type,
        ' output) before the click, which always comes last.
        Dim frm As Object = amb.Apri(strForm, Ambiente.Par("PROVA", "BNCGSTSC", QUERY))
        frm.edModello.Text = Path.Combine(amb.Modelli, "sollecito.dot")
        frm.cbTipofile.SelectedValue = strTipo
        frm.edFileout.Text = strOut
        frm.edDtelab.Text = "10/12/2026"
        If Imposta IsNot Nothing Then Imposta(frm)
        frm.cmdProcedi.PerformClick()
        Return frm
    End Function

    Private Shared Function Cartella(ByVal amb As Ambiente) As String
        ' The trailing backslash marks the output as a folder, which file type "M" needs.
        Return Path.Combine(amb.Dir, "out") & "\"
    End Function

    Private Shared Function Documento(ByVal amb As Ambiente, ByVal strNome As String) As String
        Return File.ReadAllText(Path.Combine(amb.Dir, "out", strNome))
    End Function

    <Fact>
    Public Sub UnicoFileConTutteLeScadenze()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out", "solleciti.doc")
            Procedi(amb, "FRM__STWO", "U", strOut)
            Dim strDoc As String = File.ReadAllText(strOut)
            ' File type "U" puts one section per due item in a single file: three in all, for
            ' items 101, 102 and 103.
            Assert.Equal(3, strDoc.Split(ChrW(12)).Length)
            Assert.Contains("partita 101/2026", strDoc)
            Assert.Contains("partita 103/2026", strDoc)
            Assert.Contains("Spett.le Bianchi & C. S.n.c.", strDoc)
            Assert.Contains("Milano, 10/12/2026", strDoc)
            Assert.DoesNotContain("«", strDoc)
            Assert.Contains("Elaborazione completata", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub UnFilePerContoConLeSoleSueScadenze()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out") & "\"
            Procedi(amb, "FRM__STWO_F", "M", strOut)
            Dim aFile() As String = Directory.GetFiles(Path.Combine(amb.Dir, "out")).OrderBy(Function(f) f).ToArray
            ' File type "M" writes one file per account, named sollecito_ plus the account code.
            ' Sorting fixes which file is aFile(0).
            Assert.Equal({"sollecito_1001.doc", "sollecito_1002.doc"}, aFile.Select(Function(f) Path.GetFileName(f)).ToArray)
            Dim strRossi As String = File.ReadAllText(aFile(0))
            ' Account 1001 has two due items, hence two sections, and nothing from the other
            ' account.
            Assert.Equal(2, strRossi.Split(ChrW(12)).Length)
            Assert.Contains("partita 102/2026", strRossi)
            ' Without a protocol option, "Prot. " is followed straight by the line feed.
            Assert.Contains("Prot. " & vbLf, strRossi)
            Assert.DoesNotContain("Bianchi", strRossi)
            Assert.Contains("partita 103/2026", File.ReadAllText(aFile(1)))
        End Using
    End Sub

    <Fact>
    Public Sub ModelloIndicatoColSoloNomeNellaCartellaDeiModelli()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out", "solleciti.doc")
            ' A bare file name in edModello is looked up in the templates folder.
            Procedi(amb, "FRM__STWO_F", "U", strOut, Sub(frm) frm.edModello.Text = "sollecito.dot")
            Assert.Contains("Spett.le Bianchi & C. S.n.c.", File.ReadAllText(strOut))
        End Using
    End Sub

    <Fact>
    Public Sub CampoCheNonAmmetteIlVuotoRiprendeIlValorePrecedente()
        Using amb As New Ambiente
            Dim frm As Object = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", QUERY))
            frm.ckCalcInt.Checked = True
            frm.ckSend.Checked = True
            ' Each field is emptied while focused. Focus then moves to cmdProcedi, which triggers
            ' the field's validation.
            For Each ctl As Control In {frm.edDataCalc, frm.edOggettoInvio}
                ctl.Focus()
                ctl.Text = ""
                frm.cmdProcedi.Focus()
            Next
            ' edDataCalc rejects an empty value and returns to its previous value, today's date.
            ' edOggettoInvio accepts empty, so the log holds exactly one error, for the date
            ' field.
            Assert.Equal(Date.Now.ToShortDateString, frm.edDataCalc.Text)
            Assert.Equal("", frm.edOggettoInvio.Text)
            Assert.Equal("Errore: Data per calcolo interessi: il campo non può essere vuoto", amb.Log)
        End Using
    End Sub

    <Theory>
    <InlineData(Nothing, "")>
    <InlineData("XXX", " (Codice ditta XXX non valido)")>
    <InlineData("PROVA", " (Query per la selezione dei record)")>
    Public Sub LoadSenzaParametriValidiChiude(ByVal strDitta As String, ByVal strErr As String)
        Using amb As New Ambiente
            ' Three bad cases are tried: Nothing as parameters, an unknown company, and PROVA with
            ' an empty query. Each logs the common message with its own suffix, and Nothing adds
            ' none.
            Dim oPar As SytaVan.CLE__CLDP = If(strDitta Is Nothing, Nothing, Ambiente.Par(strDitta, "BNCGSTSC", ""))
            Dim frm As Form = amb.Apri("FRM__STWO", oPar)
            Assert.Contains("Il programma di stampa su Word è stato chiamato senza passaggio delle informazioni necessarie per essere utilizzato" & strErr, amb.Log)
            ' The form has either been disposed or stays hidden; both count as closed.
            Assert.True(frm.IsDisposed OrElse Not frm.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RuoloETipoModelloNotiEIgnoti()
        Using amb As New Ambiente
            Dim frm As Object = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", QUERY))
            frm.edCodruolo.Text = "amm"
            ' "amm" resolves to its description. An unknown role empties the code and logs an
            ' error.
            frm.edCodRuolo_Validated(Nothing, EventArgs.Empty)
            Assert.Equal("Amministrazione", frm.lbDesruolo.Text)
            frm.edCodruolo.Text = "XYZ"
            frm.edCodRuolo_Validated(Nothing, EventArgs.Empty)
            Assert.Equal("", frm.edCodruolo.Text)
            Assert.Contains("Ruolo aziendale XYZ inesistente", amb.Log)

            frm.edTipmodel.Text = "1"
            ' An unknown model type is reset to "0" rather than emptied.
            frm.edTipmodelp_Validated(Nothing, EventArgs.Empty)
            Assert.Equal("Solleciti di pagamento", frm.lbTipmodel.Text)
            frm.edTipmodel.Text = "9"
            frm.edTipmodelp_Validated(Nothing, EventArgs.Empty)
            Assert.Equal("0", frm.edTipmodel.Text)
            Assert.Contains("Tipo modello 9 inesistente", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub UltimoModelloDellaDittaTornaAllaRiapertura()
        Using amb As New Ambiente
            Dim strModello As String = Path.Combine(amb.Modelli, "sollecito.dot")
            Dim frm As Object = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", QUERY))
            frm.edModello.Text = strModello
            frm.ckConvPdf.Checked = True
            ' A run stores the template and ckConvPdf for the company. Reopening the window after
            ' Close restores both.
            frm.cmdProcedi.PerformClick()
            frm.Close()
            frm = amb.Apri("FRM__STWO", Ambiente.Par("PROVA", "BNCGSTSC", QUERY))
            Assert.Equal(strModello, frm.edModello.Text)
            Assert.True(frm.ckConvPdf.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PreimpostazioneDelTipoModelloPerIlNumeroDiSollecito()
        Using amb As New Ambiente
            ' SolloSollecito builds an Imposta hook for a given reminder number. It also sets file
            ' type "P", model type 1 and the folder output, after Procedi's own defaults.
            Dim SolloSollecito = Function(n As String) New Action(Of Object)(Sub(frm)
                                                                                 frm.ckSolosollecito.Checked = True
                                                                                 frm.edSolosollec.Text = n
                                                                                 frm.cbTipofile.SelectedValue = "P"
                                                                                 frm.edTipmodel.Text = "1"
                                                                                 frm.edFileout.Text = Cartella(amb)
                                                                             End Sub)
            Procedi(amb, "FRM__STWO", "M", Cartella(amb), SolloSollecito("1"))
            ' Reminder number 1 selects only due item 102 of account 1001. The preset model for
            ' type 1 and reminder 1 supplies the "secondo sollecito" wording.
            Assert.Equal({"sollecito_1001.doc"}, Directory.GetFiles(Path.Combine(amb.Dir, "out")).Select(Function(f) Path.GetFileName(f)).ToArray)
            Dim strDoc As String = Documento(amb, "sollecito_1001.doc")
            Assert.Contains("secondo sollecito", strDoc)
            Assert.Contains("partita 102/2026", strDoc)
            Assert.DoesNotContain("partita 101/2026", strDoc)

            Procedi(amb, "FRM__STWO", "M", Cartella(amb), SolloSollecito("3"))
            ' Reminder 3 has no preset for model type 1, so the run stops with a log message.
            Assert.Contains("Nessun modello preimpostato per il tipo modello 1 e il sollecito n. 3", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub InteressiDiMoraETotaleDelConto()
        Using amb As New Ambiente
            Procedi(amb, "FRM__STWO", "M", Cartella(amb), Sub(frm)
                                                               frm.ckCalcInt.Checked = True
                                                               frm.edDataCalc.Text = "2026-12-10"
                                                               frm.edPerc.Text = "10"
                                                           End Sub)
            Dim strDoc As String = Documento(amb, "sollecito_1001.doc")
            ' 1200.50 due on 28/02/2026: 285 days at 10% a year; 830.00 due on 31/03/2026: 254 days.
            Assert.Contains("di euro 1,200.50, interessi di mora euro 93.74.", strDoc)
            Assert.Contains("di euro 830.00, interessi di mora euro 57.76.", strDoc)
            ' The total adds both amounts and both interests: 1200.50 + 830.00 + 93.74 + 57.76 =
            ' 2182.00.
            Assert.Contains("Totale dovuto: euro 2,182.00.", strDoc)
        End Using
    End Sub

    <Fact>
    Public Sub ContatoreSollecitiSoloPerLeScadenzeStampate()
        Using amb As New Ambiente
            Procedi(amb, "FRM__STWO", "M", Cartella(amb), Sub(frm)
                                                               frm.ckSolosollecito.Checked = True
                                                               frm.edSolosollec.Text = "0"
                                                               frm.ckIncrSollec.Checked = True
                                                           End Sub)
            ' With reminder 0 selected and ckIncrSollec ticked, each of the three printed due
            ' items ends with a counter of 1. Ordering by sc_id keeps the array aligned.
            Dim dtt As DataTable = amb.Menu.App.Db.Leggi("SELECT sc_numsoll FROM scaden ORDER BY sc_id")
            Assert.Equal({1L, 1L, 1L}, dtt.Rows.Cast(Of DataRow).Select(Function(r) CLng(r("sc_numsoll"))).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub ProtocolloProgressivoPerDocumentoECostante()
        Using amb As New Ambiente
            Procedi(amb, "FRM__STWO", "M", Cartella(amb), Sub(frm)
                                                               frm.opProtProgr.Checked = True
                                                               ' The progressive protocol starts at 7 with suffix A
                                                               ' and advances per document: 7/A for account 1001,
                                                               ' 8/A for 1002.
                                                               frm.edProtProg.Text = "7"
                                                               frm.edStrProt.Text = "A"
                                                           End Sub)
            Assert.Contains("Prot. 7/A", Documento(amb, "sollecito_1001.doc"))
            Assert.Contains("Prot. 8/A", Documento(amb, "sollecito_1002.doc"))

            ' A second run in the same environment, with no protocol option set by the test, gives
            ' the same "Prot. 1" in every file.
            Procedi(amb, "FRM__STWO", "M", Cartella(amb))
            Assert.Contains("Prot. 1" & vbLf, Documento(amb, "sollecito_1001.doc"))
            Assert.Contains("Prot. 1" & vbLf, Documento(amb, "sollecito_1002.doc"))
        End Using
    End Sub
End Class
