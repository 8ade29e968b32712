''' <summary>Order documents (BN__STW3): FRM__STW3 and FRM__STW3_F as the shell opens them for the order and delivery programs.</summary>
Public Class Stw3Tests
    ''' <summary>
    ''' ORDINI joins order headers and rows for company PROVA, matching each row to its header by
    ''' type, year, series and number. It selects every order, so a run on it produces several
    ''' documents for more than one account.
    ''' </summary>
    Const ORDINI As String = "SELECT * FROM testord JOIN movord USING (codditt) WHERE codditt = 'PROVA' AND mo_tipork = td_tipork AND mo_anno = td_anno AND mo_serie = td_serie AND mo_numord = td_numord"
    ''' <summary>
    ''' Narrowing to order number 1 gives the single-document case that the naming, sending and
    ''' content checks rely on.
    ''' </summary>
    Const ORDINE1 As String = ORDINI & " AND td_numord = 1"
    ''' <summary>
    ''' The same header-to-row join for delivery documents (testmag/movmag), used only when the
    ''' caller is BNPABOLL.
    ''' </summary>
    Const BOLLA As String = "SELECT * FROM testmag JOIN movmag USING (codditt) WHERE codditt = 'PROVA' AND mm_tipork = tm_tipork AND mm_anno = tm_anno AND mm_serie = tm_serie AND mm_numdoc = tm_numdoc"

    Private Shared ReadOnly Property Oggi As String
        Get
            ' This is the same yyyyMMdd stamp the window puts in proposed output names, so
            ' expected names are built from the current day.
            Return Date.Now.ToString("yyyyMMdd")
        End Get
    End Property

    ''' <summary>The window for the caller, the template chosen (validated, so the output name is proposed).</summary>
    Private Shared Function Apri(ByVal amb As Ambiente, ByVal strForm As String, ByVal strProg As String, ByVal strQuery As String, ByVal strModello As String) As Object
        Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", strProg, strQuery)
        ' Parameters are filled before amb.Apri because the window reads them on open. strPar3
        ' goes in as "O" and comes back holding the output name (see BollaConLeBasiDelChiamante).
        ' dPar1 reappears in the bolla as the "Base ritenuta" amount, 1,000.50.
        oPar.strPar3 = "O"
        oPar.dPar1 = 1000.5D
        Dim frm As Object = amb.Apri(strForm, oPar)
        ' The template must be in place before edModello_Validated runs, because that handler
        ' fills edFileout. Calling it directly through late binding on Object runs the same logic
        ' that a focus change would.
        frm.edModello.Text = Path.Combine(amb.Modelli, strModello)
        frm.edModello_Validated(Nothing, EventArgs.Empty)
        frm.edDtelab.Text = "10/12/2026"
        Return frm
    End Function

    <Fact>
    Public Sub OrdineInUnFileConRigheETotale()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW3", "BNORGSOR", ORDINE1, "ordine.dot")
            Dim strOut As String = frm.edFileout.Text
            ' The proposed name is the template's base name, then today's stamp, then a key of
            ' order 1, placed in the Documenti folder of the environment.
            Assert.Equal(Path.Combine(amb.Dir, "Documenti", "ordine" & Oggi & "PROVA20261A1001.doc"), strOut)
            frm.cmdProcedi.PerformClick()
            ' Sections are split on the form-feed character, ChrW(12). Order 1 has two rows and
            ' yields two sections, one per row.
            Dim aSezioni() As String = File.ReadAllText(strOut).Split(ChrW(12))
            Assert.Equal(2, aSezioni.Length)
            Assert.Contains("Spett.le Rossi Mario S.p.A.", aSezioni(0))
            Assert.Contains(String.Format("Conferma d'ordine n. 1/A del {0:d}", #11/20/2026#), aSezioni(0))
            ' Row 1 works out as 100 × 0.12 = 12.00, and row 2 as 2.5 × 45.00 = 112.50.
            Assert.Contains(String.Format("Riga 1: ART01 Viti inox 4x40 - PZ 100 x {0:0.00} = {1:0.00}", 0.12D, 12D), aSezioni(0))
            ' Without the two-decimal option the quantity keeps its own format, 2.5. The F variant
            ' below, with the option set, prints 2.50.
            Assert.Contains(String.Format("Riga 2: ART02 Staffa zincata - PZ {0} x {1:0.00} = {2:0.00}", 2.5D, 45D, 112.5D), aSezioni(1))
            ' The total 12.00 + 112.50 = 124.50 must appear in every section, not only in the last
            ' one.
            Assert.All(aSezioni, Sub(s) Assert.Contains(String.Format("Totale documento: euro {0:0.00}", 124.5D), s))
            Assert.Contains("Elaborazione completata", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub VarianteFUnFilePerDocumentoConQuantitaADueDecimali()
        Using amb As New Ambiente
            ' The option is stored under BSORGSOR, not under the caller BNORCONF, and is saved
            ' before the window opens.
            amb.Menu.SaveSettingBus("BSORGSOR", "OPZIONI", ".", "SuWordEsponiQta2Dec", "-1", " ", "NS.", "...", "...")
            Dim frm As Object = Apri(amb, "FRM__STW3_F", "BNORCONF", ORDINI, "ordine.dot")
            ' File type "M" with an output ending in a backslash writes one file per document into
            ' that folder instead of a single file.
            frm.cbTipofile.SelectedValue = "M"
            frm.edFileout.Text = Path.Combine(amb.Dir, "out") & "\"
            frm.cmdProcedi.PerformClick()
            ' Sorting by name makes aFile(0) the file of order 1, whatever order
            ' Directory.GetFiles returns.
            Dim aFile() As String = Directory.GetFiles(Path.Combine(amb.Dir, "out")).OrderBy(Function(f) f).ToArray
            Assert.Equal({Oggi & "PROVA20261A1001_2026_A_1.doc", Oggi & "PROVA20262A1002_2026_A_2.doc"}, aFile.Select(Function(f) Path.GetFileName(f)).ToArray)
            Dim strOrdine1 As String = File.ReadAllText(aFile(0))
            ' The quantity 2.5 now prints as 2.50 because SuWordEsponiQta2Dec is set.
            Assert.Contains(String.Format("PZ {0:0.00} x {1:0.00}", 2.5D, 45D), strOrdine1)
            ' Each file holds only its own order, so the other customer's name must not appear in
            ' the first one.
            Assert.DoesNotContain("Bianchi", strOrdine1)
            Dim strOrdine2 As String = File.ReadAllText(aFile(1))
            ' 12.13 × 1.80 = 21.834, printed rounded as 21.83. That is also the document total,
            ' since this order has a single row.
            Assert.Contains(String.Format("Riga 1: ART03 Cavo elettrico 3x1,5 - MT {0:0.00} x {1:0.00} = {2:0.00}", 12.13D, 1.8D, 21.83D), strOrdine2)
            Assert.Contains(String.Format("Totale documento: euro {0:0.00}", 21.83D), strOrdine2)
        End Using
    End Sub

    <Theory>
    <InlineData("BNORGSOR", "BSORGSOR", "ordine.dot", "ordine20261A.doc")>
    <InlineData("BNCVGESC", "", "ordine.dot", "ordine{0}.doc")>
    <InlineData("BNCRGSOF", "", "ordine.dot", "ordine{0}sytavan10A0000000.doc")>
    <InlineData("BNPABOLL", "BSPABOLL", "bolla.dot", "bolla000000015A")>
    <InlineData("BNPABOLL", "", "bolla.dot", "bolla{0}sytavan15A000001001")>
    Public Sub NomeDelFilePerChiamante(ByVal strProg As String, ByVal strOpzNumero As String, ByVal strModello As String, ByVal strNome As String)
        Using amb As New Ambiente
            ' NomeDocWordNumero switches to a shorter name with no date stamp. It is stored under
            ' each caller's own options program, which is why the rows pass different option
            ' programs.
            If strOpzNumero <> "" Then amb.Menu.SaveSettingBus(strOpzNumero, "OPZIONI", ".", "NomeDocWordNumero", "-1", " ", "NS.", "...", "...")
            ' Only BNPABOLL reads delivery documents, so it gets BOLLA; every other caller gets
            ' order 1.
            Dim frm As Object = Apri(amb, "FRM__STW3", strProg, If(strProg = "BNPABOLL", BOLLA, ORDINE1), strModello)
            ' String.Format inserts today's stamp into names containing {0} and leaves the others
            ' unchanged. The bolla names carry no extension.
            Assert.Equal(Path.Combine(amb.Dir, "Documenti", String.Format(strNome, Oggi)), frm.edFileout.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BollaConLeBasiDelChiamante()
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW3", "BNPABOLL", BOLLA, "bolla.dot")
            Dim strOut As String = frm.edFileout.Text
            frm.cmdProcedi.PerformClick()
            ' The file on disk is the proposed bolla name with .doc appended.
            Dim strDoc As String = File.ReadAllText(strOut & ".doc")
            Assert.Contains(String.Format("Documento di trasporto n. 15/A del {0:d}", #12/1/2026#), strDoc)
            Assert.Contains(String.Format("Totale documento: euro {0:0.00}", 96D), strDoc)
            ' dPar1 = 1000.5, set in Apri, prints with a thousands separator as 1,000.50, and the
            ' second base shows 0.00.
            Assert.Contains(String.Format("Base ritenuta: euro {0:#,##0.00} - Base cassa: euro {1:0.00}", 1000.5D, 0D), strDoc)
            ' strPar3 went in as "O" and now holds the output name, handing the document's
            ' location back to the caller.
            Assert.Equal(strOut, frm.oCallParams.strPar3)
        End Using
    End Sub

    <Theory>
    <InlineData(ORDINE1, True)>
    <InlineData(ORDINI, False)>
    Public Sub InviaASoloPerUnUnicoDocumento(ByVal strQuery As String, ByVal bAbilitato As Boolean)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW3", "BNORGSOR", strQuery, "ordine.dot")
            frm.ckSend.Checked = True
            ' Both send-to controls are enabled only when the query yields a single document:
            ' enabled for ORDINE1, disabled for ORDINI.
            Assert.Equal(bAbilitato, frm.cbInviaA.Enabled)
            Assert.Equal(bAbilitato, frm.edInviaA.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub InviaAlReferenteDelDocumentoEFileDiPiuConti()
        Using amb As New Ambiente
            ' Both runs share one environment, so the Posta folder collects the mail of both.
            For Each strQuery As String In {ORDINE1, ORDINI}
                Dim frm As Object = Apri(amb, "FRM__STW3", "BNORGSOR", strQuery, "ordine.dot")
                frm.ckSend.Checked = True
                frm.ckConsentiMod.Checked = False
                frm.ckDaReferente.Checked = True
                frm.edOggettoInvio.Text = "Conferma d'ordine"
                frm.cmdProcedi.PerformClick()
            Next
            Dim aMail() As String = Directory.GetFiles(Path.Combine(amb.Dir, "Posta"))
            ' Only the single-document run sends mail, addressed to the document's contact. The
            ' run with several accounts is logged as not sent.
            Assert.Single(aMail)
            Assert.Contains("To: anna.rossi@rossi.example" & vbCrLf, File.ReadAllText(aMail(0)))
            Assert.Contains("ordine" & Oggi & "PROVA20261A1001.doc: documento di più conti o di nessun conto, non inviato", amb.Log)
        End Using
    End Sub

    <Theory>
    <InlineData(ORDINE1, "manca.dot", "Modello di Word")>
    <InlineData(ORDINE1 & " AND td_tipork = 'H'", "ordine.dot", "Nessun documento da elaborare")>
    Public Sub SenzaModelloODocumentiNienteFile(ByVal strQuery As String, ByVal strModello As String, ByVal strErr As String)
        Using amb As New Ambiente
            Dim frm As Object = Apri(amb, "FRM__STW3", "BNORGSOR", strQuery, strModello)
            frm.edFileout.Text = Path.Combine(amb.Dir, "out", "x.doc")
            ' A missing template and a query that matches no order (td_tipork = 'H') both stop the
            ' run before anything is written. The error is logged, the out folder is never
            ' created, and bPar5 stays False, whereas completed runs leave it True.
            frm.cmdProcedi.PerformClick()
            Assert.Contains("Errore: " & strErr, amb.Log)
            Assert.False(Directory.Exists(Path.Combine(amb.Dir, "out")))
            Assert.False(frm.oCallParams.bPar5)
        End Using
    End Sub
End Class
