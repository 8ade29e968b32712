''' <summary>CRM letters to leads (BN__STW2): FRM__STW2 and FRM__STW2_F as the shell opens them for BNCRSTAM and BN__LSEL.</summary>
Public Class Stw2Tests
    Const LEADS As String = "SELECT * FROM leads WHERE codditt = 'PROVA'"

    ''' <summary>
    ''' This is shared setup: the lead template, the output type, the output path, and the
    ''' processing date as a short date in the current culture.
    ''' </summary>
    Private Shared Function Apri(ByVal amb As Ambiente, ByVal strForm As String, ByVal oPar As SytaVan.CLE__CLDP, ByVal strTipo As String, ByVal strOut As String) As Object
        Dim frm As Object = amb.Apri(strForm, oPar)
        frm.edModello.Text = Path.Combine(amb.Modelli, "lettera_lead.dot")
        frm.cbTipofile.SelectedValue = strTipo
        frm.edFileout.Text = strOut
        frm.edDtelab.Text = New Date(2026, 12, 10).ToShortDateString
        Return frm
    End Function

    Private Shared Function Righe(ByVal amb As Ambiente, ByVal strSql As String) As DataRow()
        ' This reads rows straight from the shell's company database, to check what the run wrote
        ' there.
        Return amb.Menu.App.Db.Leggi(strSql).Rows.Cast(Of DataRow).ToArray
    End Function

    Private Shared Function Valori(ByVal dtr As DataRow, ByVal ParamArray aCol() As String) As String
        ' The columns are joined with |. Dates become yyyy-MM-dd and other values go through the
        ' invariant culture, so the result does not depend on the machine's separators. For
        ' example, the time typed as 00.30 below is expected as 0.3.
        Return String.Join("|", aCol.Select(Function(c) If(TypeOf dtr(c) Is Date, CDate(dtr(c)).ToString("yyyy-MM-dd"), Convert.ToString(dtr(c), Globalization.CultureInfo.InvariantCulture))))
    End Function

    <Fact>
    Public Sub LettereAiLeadDellaStampaCrmConOpportunitaEAttivita()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out", "lettera_lead.doc")
            Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNCRSTAM", LEADS)
            ' strPar3 7 is expected back as op_codorga and ca_codorga in every created row.
            oPar.strPar3 = "7"
            ' strPar5 carries two texts: the first is padded to 255 characters and the second
            ' follows it. The first, trimmed, is expected as the subject of every opportunity.
            oPar.strPar5 = "Offerta dal CRM".PadRight(255) & "Richiamare"
            ' With type U and a single file name, the test expects one document with one section
            ' per lead. Three leads give three parts when split on form feed.
            Dim frm As Object = Apri(amb, "FRM__STW2", oPar, "U", strOut)
            frm.ckGeneraOpportun.Checked = True
            frm.ckGeneraCract.Checked = True
            frm.edOp_Codart.Text = "VITE-M6"
            frm.edOp_Opinc.Text = "mario"
            frm.edOp_Codperv.Text = "1"
            frm.edOp_Codtopp.Text = "1"
            frm.edOp_Codcamp.Text = "1"
            frm.edCa_Oggetto.Text = "Visita dopo la lettera"
            frm.edCa_Codtaco.Text = "2"
            frm.edCa_Dataprev.Text = New Date(2026, 12, 20).ToShortDateString
            frm.edCa_Oraprev.Text = "00.30"
            frm.edCa_Opincpr.Text = "admin"
            frm.cmdProcedi.PerformClick()

            Dim strDoc As String = File.ReadAllText(strOut)
            Assert.Equal(3, strDoc.Split(ChrW(12)).Length)
            Assert.Contains("Spett.le Verdi Impianti S.r.l.", strDoc)
            Assert.Contains("Spett.le Gialli Trasporti", strDoc)
            ' No « may remain, meaning every merge field of the template was replaced by a value.
            Assert.DoesNotContain("«", strDoc)
            ' One opportunity per lead is expected, for leads 1 to 3 in id order, each carrying
            ' the values typed in the window.
            Dim aOpp = Righe(amb, "SELECT * FROM crmopp ORDER BY op_id")
            Assert.Equal({1L, 2L, 3L}, aOpp.Select(Function(r) CLng(r("op_codlead"))).ToArray)
            Assert.All(aOpp, Sub(r) Assert.Equal("Offerta dal CRM|VITE-M6|mario|1|1|1|7|2026-12-10",
                Valori(r, "op_oggetto", "op_codart", "op_opinc", "op_codperv", "op_codtopp", "op_codcamp", "op_codorga", "op_datains")))
            ' From id 2 on, the activities must be exactly the three written by the run, one per
            ' lead. ca_stato is A and ca_codorga is taken from strPar3.
            Dim aAtt = Righe(amb, "SELECT * FROM crmacti WHERE ca_id > 1 ORDER BY ca_id")
            Assert.Equal({1L, 2L, 3L}, aAtt.Select(Function(r) CLng(r("ca_codlead"))).ToArray)
            Assert.All(aAtt, Sub(r) Assert.Equal("Visita dopo la lettera|2|2026-12-20|0.3|admin|7|A",
                Valori(r, "ca_oggetto", "ca_codtaco", "ca_dataprev", "ca_oraprev", "ca_opincpr", "ca_codorga", "ca_stato")))
            Assert.Contains("Elaborazione completata", amb.Log)
        End Using
    End Sub

    <Fact>
    Public Sub UnaLetteraPerLeadDellaSelezioneDelTipoCliente()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out") & "\"
            Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BN__LSEL", "SELECT * FROM leadsel WHERE codditt = 'PROVA'")
            ' This starts from the selection program BN__LSEL with strPar4 and strPar5 set,
            ' writing type M into a folder. Only one file, for lead 1, is expected. No opportunity
            ' is created because none was requested.
            oPar.strPar4 = "P"
            oPar.strPar5 = "FIERA"
            Apri(amb, "FRM__STW2", oPar, "M", strOut).cmdProcedi.PerformClick()
            Dim aFile() As String = Directory.GetFiles(Path.Combine(amb.Dir, "out"))
            Assert.Equal({"lettera_lead_1.doc"}, aFile.Select(Function(f) Path.GetFileName(f)).ToArray)
            Assert.Contains("Spett.le Verdi Impianti S.r.l.", File.ReadAllText(aFile(0)))
            Assert.Empty(Righe(amb, "SELECT * FROM crmopp"))
        End Using
    End Sub

    <Fact>
    Public Sub LetteraDallaStampaDelleAttivitaConLaFinestraRidotta()
        Using amb As New Ambiente
            Dim strOut As String = Path.Combine(amb.Dir, "out") & "\"
            Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNCRSTAM", "SELECT * FROM crmacti WHERE codditt = 'PROVA'")
            ' dPar1 2 with the activities query must produce a single letter, named after lead 2.
            oPar.dPar1 = 2
            Apri(amb, "FRM__STW2_F", oPar, "M", strOut).cmdProcedi.PerformClick()
            Dim aFile() As String = Directory.GetFiles(Path.Combine(amb.Dir, "out"))
            Assert.Equal({"lettera_lead_2.doc"}, aFile.Select(Function(f) Path.GetFileName(f)).ToArray)
            Assert.Contains("Spett.le Neri Costruzioni S.p.A.", File.ReadAllText(aFile(0)))
        End Using
    End Sub

    <Theory>
    <InlineData(False, "1 Anna Verdi|2 |3 Sara Gialli")>
    <InlineData(True, "1 Anna Verdi|3 Sara Gialli")>
    Public Sub DestinatariColRuoloAziendale(ByVal bDestconruolo As Boolean, ByVal strAttesi As String)
        Using amb As New Ambiente
            Dim frm As Object = amb.Apri("FRM__STW2", Ambiente.Par("PROVA", "BNCRSTAM", LEADS))
            ' This calls the window's data query for BNCRSTAM directly. The two InlineData rows
            ' show that with the role flag on, lead 2, whose contact name is empty, drops out of
            ' the recipients.
            Dim dtt As DataTable = frm.oCleStwo.RitornaDatiDaElaborare_Bncrstam(False, True, bDestconruolo, "COM")
            Assert.Equal(strAttesi, String.Join("|", dtt.Rows.Cast(Of DataRow).Select(Function(r) r("ca_codlead") & " " & r("lc_nome"))))
        End Using
    End Sub

    <Theory>
    <InlineData("edOp_Codart", "lbOp_Descodart", "VITE-M6", "Vite M6x20 zincata", "XX", "", "Articolo XX inesistente")>
    <InlineData("edOp_Codtopp", "lbOp_Descodtopp", "1", "Nuovo cliente", "9", "0", "Tipo opportunità 9 inesistente")>
    <InlineData("edOp_Codperv", "lbOp_Descodperv", "1", "Fiera", "9", "0", "Modalità di acquisizione 9 inesistente")>
    <InlineData("edOp_Codcamp", "lbOp_Descodcamp", "1", "Campagna autunno 2026", "9", "0", "Campagna commerciale 9 inesistente")>
    <InlineData("edCa_Codtaco", "lbCa_Descodtaco", "2", "Visita", "9", "0", "Tipo attività/contatto 9 inesistente")>
    <InlineData("edCodruolo", "lbDesruolo", "COM", "Commerciale", "XYZ", "", "Ruolo aziendale XYZ inesistente")>
    <InlineData("edOp_Opinc", Nothing, "mario", Nothing, "pippo", Nothing, "Operatore pippo inesistente")>
    <InlineData("edCa_Opincpr", Nothing, "admin", Nothing, "pippo", Nothing, "Operatore pippo inesistente")>
    Public Sub CodiciNotiEIgnoti(ByVal strCampo As String, ByVal strDescr As String, ByVal strNoto As String, ByVal strDescrNoto As String,
                                 ByVal strIgnoto As String, ByVal strDopo As String, ByVal strErr As String)
        Using amb As New Ambiente
            Dim frm As Object = amb.Apri("FRM__STW2", Ambiente.Par("PROVA", "BNCRSTAM", LEADS))
            ' The control and its Validated handler are reached by name through late binding, so
            ' one test body covers every code field listed in the InlineData rows.
            Dim ctl As Control = CallByName(frm, strCampo, CallType.Get)
            ctl.Text = strNoto
            CallByName(frm, strCampo & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
            Assert.Equal(strNoto, ctl.Text)
            ' Operator fields have no description label, so their rows pass Nothing and skip this
            ' check.
            If strDescr IsNot Nothing Then Assert.Equal(strDescrNoto, CallByName(frm, strDescr, CallType.Get).Text)
            Assert.DoesNotContain("inesistente", amb.Log)
            ctl.Text = strIgnoto
            CallByName(frm, strCampo & "_Validated", CallType.Method, Nothing, EventArgs.Empty)
            ' An unknown code resets the field and logs the error. The field takes strDopo where
            ' the row gives one; for operator fields strDopo is Nothing, so the current user's
            ' name (admin) is expected instead.
            Assert.Equal(If(strDopo, amb.Menu.App.User.Nome), ctl.Text)
            Assert.Contains(strErr, amb.Log)
        End Using
    End Sub

    ''' <summary>
    ''' In the first case, dPar1 1 with the plain leads query must stop the run because op_codlead
    ''' is missing. In the second, a company with no leads must stop it with no lead to process.
    ''' Either way there must be no out folder and no opportunity, even with generation switched on.
    ''' </summary>
    <Theory>
    <InlineData(1, LEADS, "La query non restituisce il codice del lead op_codlead")>
    <InlineData(0, "SELECT * FROM leads WHERE codditt = 'NESSUNA'", "Nessun lead da elaborare")>
    Public Sub NienteLettereNeRecordSenzaLead(ByVal nTipoQuery As Integer, ByVal strQuery As String, ByVal strErr As String)
        Using amb As New Ambiente
            Dim oPar As SytaVan.CLE__CLDP = Ambiente.Par("PROVA", "BNCRSTAM", strQuery)
            oPar.dPar1 = nTipoQuery
            Dim frm As Object = Apri(amb, "FRM__STW2", oPar, "M", Path.Combine(amb.Dir, "out") & "\")
            frm.ckGeneraOpportun.Checked = True
            frm.cmdProcedi.PerformClick()
            Assert.Contains("Errore: " & strErr, amb.Log)
            Assert.DoesNotContain("Elaborazione completata", amb.Log)
            Assert.False(Directory.Exists(Path.Combine(amb.Dir, "out")))
            Assert.Empty(Righe(amb, "SELECT * FROM crmopp"))
        End Using
    End Sub

    <Fact>
    Public Sub LettereInviateAiLead()
        Using amb As New Ambiente
            ' Sending by S to all leads: the two leads with an address each get a mail, sorted by
            ' content so index 0 and index 1 are fixed. Lead 3 has no address, so it only appears
            ' in the log.
            Dim frm As Object = Apri(amb, "FRM__STW2", Ambiente.Par("PROVA", "BNCRSTAM", LEADS), "M", Path.Combine(amb.Dir, "out") & "\")
            frm.ckSend.Checked = True
            frm.cbSendTipo.SelectedValue = "S"
            frm.edOggettoInvio.Text = "La nostra offerta"
            frm.ckConsentiMod.Checked = False
            frm.cmdProcedi.PerformClick()
            Dim aMail() As String = Directory.GetFiles(Path.Combine(amb.Dir, "Posta")).Select(Function(f) File.ReadAllText(f)).OrderBy(Function(m) m).ToArray
            Assert.Equal(2, aMail.Length)
            Assert.Contains("To: info@neri.example", aMail(0))
            Assert.Contains("To: info@verdi.example", aMail(1))
            Assert.Contains("lettera_lead_1.doc", aMail(1))
            Assert.Contains("Conto 3 (lettera_lead_3.doc): nessun indirizzo e-mail", amb.Log)
        End Using
    End Sub
End Class
