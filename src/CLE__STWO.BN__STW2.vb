''' <summary>
''' Entity of the "print to Word" child programs, this part: the CRM letters to the leads (program
''' BN__STW2), called by the CRM print BNCRSTAM and by the lead selection BN__LSEL. After the letters
''' it can write, for each lead, a new opportunity and a new CRM action in the company database.
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The organisation of the calling operator (strPar3 of both callers): written on the new opportunities and actions.</summary>
    Public lElseCodorgaOperat As Integer
    ''' <summary>The customer type of the leads to write to (strPar4 of BN__LSEL); empty: every type.</summary>
    Public strElseTipocl As String = ""
    ''' <summary>The lead selection (strPar5 of BN__LSEL): only its rows of the caller's query are taken.</summary>
    Public strCodLSel As String = ""
    ''' <summary>Extended records of the accounts (bPar1): the fields of the lead's account extension go in the documents.</summary>
    Public bGestAnaExtAnagra As Boolean
    ''' <summary>Extended records of the leads (bPar2): the fields of the lead extension go in the documents.</summary>
    Public bGestAnaExtLeads As Boolean
    ''' <summary>What the query of BNCRSTAM selects (dPar1): 0 leads, 1 opportunities, 2 CRM actions.</summary>
    Public nTipoQuery As Integer
    ''' <summary>The caller's subjects (strPar5 of BNCRSTAM) for the new opportunities and actions, when the window gives none.</summary>
    Public strOp_Oggetto As String = ""
    Public strCa_Oggetto As String = ""

    '-------------------------------------------------------------------------------------------
    ' Codes of the new opportunities and actions
    '-------------------------------------------------------------------------------------------
    Public Function edOp_Codart_Validated(ByVal strCodart As String, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT ar_descr FROM artico WHERE ar_codart = @p0", strCodart, "Articolo", strDescr, strErr)
    End Function

    Public Function edOp_Codtopp_Validated(ByVal nCodtopp As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_destopp FROM tabtopp WHERE tb_codtopp = @p0", nCodtopp, "Tipo opportunità", strDescr, strErr)
    End Function

    Public Function edOp_Codperv_Validated(ByVal nCodperv As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_desperv FROM tabperv WHERE tb_codperv = @p0", nCodperv, "Modalità di acquisizione", strDescr, strErr)
    End Function

    Public Function edOp_Codcamp_Validated(ByVal nCodcamp As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_descamp FROM tabcamp WHERE tb_codcamp = @p0", nCodcamp, "Campagna commerciale", strDescr, strErr)
    End Function

    Public Function edCa_Codtaco_Validated(ByVal nCodtaco As Integer, ByRef strDescr As String, ByRef strErr As String) As Boolean
        Return ValidaCodice("SELECT tb_destaco FROM tabtaco WHERE tb_codtaco = @p0", nCodtaco, "Tipo attività/contatto", strDescr, strErr)
    End Function

    '-------------------------------------------------------------------------------------------
    ' Recipients
    '-------------------------------------------------------------------------------------------
    ''' <summary>
    ''' The records of the BNCRSTAM query (leads, opportunities or actions after nTipoQuery), the lead
    ''' in ca_codlead, with the lead's fields; with bRuoloDest the contacts of the lead that hold
    ''' the company role strCodruolo are the recipients (one record each, lc_...); with
    ''' bDestconruolo a lead without such a contact is left out. bPerDocumento adds the fields of
    ''' the company and of the extended records that the documents show.
    ''' </summary>
    Public Function RitornaDatiDaElaborare_Bncrstam(ByVal bPerDocumento As Boolean, ByVal bRuoloDest As Boolean, ByVal bDestconruolo As Boolean,
                                                    ByVal strCodruolo As String) As DataTable
        Dim strColLead As String = "le_codlead"
        If nTipoQuery = 1 Then strColLead = "op_codlead"
        If nTipoQuery = 2 Then strColLead = "ca_codlead"
        Return LeggiDestinatariLead(strColLead, "", bPerDocumento, bRuoloDest, bDestconruolo, strCodruolo, "")
    End Function

    ''' <summary>
    ''' The caller's records (narrowed by the OPZIONI filter of the calling program, by the lead
    ''' selection strLsel and by the leads' customer type strTipocl) with their lead in ca_codlead,
    ''' the recipients chosen by role as RitornaDatiDaElaborare_Bncrstam says.
    ''' </summary>
    Private Function LeggiDestinatariLead(ByVal strColLead As String, ByVal strLsel As String, ByVal bPerDocumento As Boolean, ByVal bRuoloDest As Boolean,
                                          ByVal bDestconruolo As Boolean, ByVal strCodruolo As String, ByVal strTipocl As String) As DataTable
        Dim dtv As DataView = Leggi(strQuery).DefaultView
        If Not dtv.Table.Columns.Contains(strColLead) Then Throw New ApplicationException(oApp.Tr(Me, 0, "La query non restituisce il codice del lead |" & strColLead & "|"))
        dtv.RowFilter = strSelectEx
        Dim dttQuery As DataTable = dtv.ToTable
        If Not dttQuery.Columns.Contains("ca_codlead") Then dttQuery.Columns.Add("ca_codlead", GetType(Integer))

        ' The fields of the lead that the query has not got, and the contacts that receive the letter
        Dim dtt As DataTable = dttQuery.Clone
        Dim dttLead As DataTable = Leggi("SELECT * FROM leads WHERE 1 = 0")
        For Each dtc As DataColumn In dttLead.Columns
            If Not dtt.Columns.Contains(dtc.ColumnName) Then dtt.Columns.Add(dtc.ColumnName, dtc.DataType)
        Next
        For Each strCol As String In {"lc_nome", "lc_email", "lc_faxtlx"}
            If Not dtt.Columns.Contains(strCol) Then dtt.Columns.Add(strCol, GetType(String))
        Next
        Dim bRuolo As Boolean = bRuoloDest AndAlso strCodruolo.Trim <> ""
        For Each dtrQuery As DataRow In dttQuery.Rows
            Dim lCodlead As Integer = NTSCInt(dtrQuery(strColLead))
            If lCodlead = 0 Then Continue For
            If strLsel.Trim <> "" AndAlso dttQuery.Columns.Contains("ls_codlsel") AndAlso NTSCStr(dtrQuery("ls_codlsel")) <> strLsel.Trim Then Continue For
            dttLead = Leggi("SELECT * FROM leads WHERE codditt = @p0 AND le_codlead = @p1", strDittaCorrente, lCodlead)
            If strTipocl.Trim <> "" AndAlso (dttLead.Rows.Count = 0 OrElse NTSCStr(dttLead.Rows(0)("le_tipocl")).Trim <> strTipocl.Trim) Then Continue For
            Dim dttCont As New DataTable
            If bRuolo Then
                dttCont = Leggi("SELECT lc_nome, lc_email, lc_faxtlx FROM leadcont WHERE codditt = @p0 AND lc_codlead = @p1 AND lc_codruaz = @p2 ORDER BY lc_progr",
                                strDittaCorrente, lCodlead, strCodruolo.Trim)
                If dttCont.Rows.Count = 0 AndAlso bDestconruolo Then Continue For
            End If
            For nCont As Integer = 0 To Math.Max(dttCont.Rows.Count, 1) - 1
                Dim dtr As DataRow = dtt.NewRow
                dtr.ItemArray = dtrQuery.ItemArray
                dtr("ca_codlead") = lCodlead
                CompletaRiga(dtr, dttLead.Rows.Cast(Of DataRow))
                For Each strCol As String In {"lc_nome", "lc_email", "lc_faxtlx"}
                    dtr(strCol) = If(nCont < dttCont.Rows.Count, NTSCStr(dttCont.Rows(nCont)(strCol)), "")
                Next
                dtt.Rows.Add(dtr)
            Next
        Next

        If bPerDocumento Then
            For Each dtr As DataRow In dtt.Rows
                Dim aFonti As New List(Of DataRow) From {dtrDitta}
                If bGestAnaExtLeads Then aFonti.AddRange(Leggi("SELECT * FROM leadsext WHERE codditt = @p0 AND lx_codlead = @p1", strDittaCorrente, dtr("ca_codlead")).Rows.Cast(Of DataRow))
                If bGestAnaExtAnagra AndAlso NTSCInt(dtr("le_conto")) <> 0 Then aFonti.AddRange(Leggi("SELECT * FROM anagraext WHERE codditt = @p0 AND ax_conto = @p1", strDittaCorrente, dtr("le_conto")).Rows.Cast(Of DataRow))
                CompletaRiga(dtr, aFonti)
            Next
        End If
        dtt.DefaultView.Sort = "ca_codlead"
        Return dtt.DefaultView.ToTable
    End Function

    '-------------------------------------------------------------------------------------------
    ' Letters
    '-------------------------------------------------------------------------------------------
    ''' <summary>The letters to the leads of the CRM print BNCRSTAM (its records after nTipoQuery), see GeneraFileLead.</summary>
    Public Function GeneraFileBncrstam(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal bModifWordAfter As Boolean,
                                       ByVal strDtelab As String, ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String,
                                       ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean, ByRef strMsg As String, ByVal bGeneraOpportun As Boolean,
                                       ByVal bGeneraCract As Boolean, ByVal strTipocl As String, ByVal bRuoloDest As Boolean, ByVal bDestconruolo As Boolean,
                                       ByVal strOpOggetto As String, ByVal strOpCodart As String, ByVal strOpOpinc As String, ByVal nOpCodperv As Integer,
                                       ByVal nOpCodtopp As Integer, ByVal nOpCodcamp As Integer, ByVal strCaOggetto As String, ByVal nCaCodtaco As Integer,
                                       ByVal strCaDataprev As String, ByVal dCaOraprev As Decimal, ByVal strCaOpincpr As String, ByVal lModuli As Integer,
                                       ByVal lModuliExt As Integer, ByVal bScriviCract As Boolean, ByVal strCodruolo As String, ByVal bConsentiMod As Boolean,
                                       ByVal lModuliSup As Integer, ByVal bConvPdf As Boolean) As Boolean
        Dim strColLead As String = "le_codlead"
        If nTipoQuery = 1 Then strColLead = "op_codlead"
        If nTipoQuery = 2 Then strColLead = "ca_codlead"
        Return GeneraFileLead(strColLead, "", strTipofile, strModello, strFileout, bModifWordAfter, strDtelab, bSend, strSendTipo, strOggetto, bRicConferm,
                              bAncheAgenti, strMsg, bGeneraOpportun, bGeneraCract, strTipocl, bRuoloDest, bDestconruolo, strOpOggetto, strOpCodart, strOpOpinc,
                              nOpCodperv, nOpCodtopp, nOpCodcamp, strCaOggetto, nCaCodtaco, strCaDataprev, dCaOraprev, strCaOpincpr, bScriviCract,
                              strCodruolo, bConsentiMod, bConvPdf)
    End Function

    ''' <summary>The letters to the leads of the lead selection strCodLSel of BN__LSEL (its rows: ls_codlsel, ls_codlead), see GeneraFileLead.</summary>
    Public Function GeneraFileBn__lsel(ByVal strTipofile As String, ByVal strModello As String, ByVal strFileout As String, ByVal bModifWordAfter As Boolean,
                                       ByVal strDtelab As String, ByVal bSend As Boolean, ByVal strSendTipo As String, ByVal strOggetto As String,
                                       ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean, ByRef strMsg As String, ByVal bGeneraOpportun As Boolean,
                                       ByVal bGeneraCract As Boolean, ByVal strTipocl As String, ByVal bRuoloDest As Boolean, ByVal bDestconruolo As Boolean,
                                       ByVal strOpOggetto As String, ByVal strOpCodart As String, ByVal strOpOpinc As String, ByVal nOpCodperv As Integer,
                                       ByVal nOpCodtopp As Integer, ByVal nOpCodcamp As Integer, ByVal strCaOggetto As String, ByVal nCaCodtaco As Integer,
                                       ByVal strCaDataprev As String, ByVal dCaOraprev As Decimal, ByVal strCaOpincpr As String, ByVal lModuli As Integer,
                                       ByVal lModuliExt As Integer, ByVal bScriviCract As Boolean, ByVal strCodruolo As String, ByVal bConsentiMod As Boolean,
                                       ByVal lModuliSup As Integer, ByVal bConvPdf As Boolean) As Boolean
        Return GeneraFileLead("ls_codlead", strCodLSel, strTipofile, strModello, strFileout, bModifWordAfter, strDtelab, bSend, strSendTipo, strOggetto, bRicConferm,
                              bAncheAgenti, strMsg, bGeneraOpportun, bGeneraCract, strTipocl, bRuoloDest, bDestconruolo, strOpOggetto, strOpCodart, strOpOpinc,
                              nOpCodperv, nOpCodtopp, nOpCodcamp, strCaOggetto, nCaCodtaco, strCaDataprev, dCaOraprev, strCaOpincpr, bScriviCract,
                              strCodruolo, bConsentiMod, bConvPdf)
    End Function

    ''' <summary>
    ''' Writes the letters to the leads: "U" one document for all (strFileout is the file), "M" one
    ''' per lead (strFileout is the folder). Then, for each lead, a new opportunity (bGeneraOpportun)
    ''' and a new CRM action to do (bGeneraCract) with the window's values (the caller's subjects
    ''' when the window gives none); the documents are sent when asked, and with bScriviCract each
    ''' lead's sent document is recorded as a CRM action done. False with the reason when nothing
    ''' can be written.
    ''' </summary>
    Private Function GeneraFileLead(ByVal strColLead As String, ByVal strLsel As String, ByVal strTipofile As String, ByVal strModello As String,
                                    ByVal strFileout As String, ByVal bModifWordAfter As Boolean, ByVal strDtelab As String, ByVal bSend As Boolean,
                                    ByVal strSendTipo As String, ByVal strOggetto As String, ByVal bRicConferm As Boolean, ByVal bAncheAgenti As Boolean,
                                    ByRef strMsg As String, ByVal bGeneraOpportun As Boolean, ByVal bGeneraCract As Boolean, ByVal strTipocl As String,
                                    ByVal bRuoloDest As Boolean, ByVal bDestconruolo As Boolean, ByVal strOpOggetto As String, ByVal strOpCodart As String,
                                    ByVal strOpOpinc As String, ByVal nOpCodperv As Integer, ByVal nOpCodtopp As Integer, ByVal nOpCodcamp As Integer,
                                    ByVal strCaOggetto As String, ByVal nCaCodtaco As Integer, ByVal strCaDataprev As String, ByVal dCaOraprev As Decimal,
                                    ByVal strCaOpincpr As String, ByVal bScriviCract As Boolean, ByVal strCodruolo As String, ByVal bConsentiMod As Boolean,
                                    ByVal bConvPdf As Boolean) As Boolean
        Try
            If Not File.Exists(FileModello(strModello)) Then Return Errore(strMsg, "Modello di Word |" & strModello & "| inesistente")
            Dim dtt As DataTable = LeggiDestinatariLead(strColLead, strLsel, True, bRuoloDest, bDestconruolo, strCodruolo, strTipocl)
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessun lead da elaborare")
            bDestinatariLead = True
            dtt.Columns.Add("dataelab", GetType(String), CLN__STD.CStrSQL(strDtelab))
            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & NTSCStr(dtr("ca_codlead")))
            Next
            ScriviDocumenti(dtt.Rows.Cast(Of DataRow), strTipofile, strModello, strFileout, bModifWordAfter,
                            Function(r) NTSCStr(r("ca_codlead")), Function(r) NTSCStr(r("ca_codlead")))

            Dim strDatains As String = DataDbLead(strDtelab)
            For Each grp In dtt.Rows.Cast(Of DataRow).GroupBy(Function(r) NTSCStr(r("ca_codlead")))
                If bGeneraOpportun Then
                    Leggi("INSERT INTO crmopp (codditt, op_id, op_codlead, op_datains, op_oggetto, op_codart, op_opinc, op_codperv, op_codtopp, op_codcamp, op_codorga) " &
                          "SELECT @p0, COALESCE(MAX(op_id), 0) + 1, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9 FROM crmopp WHERE codditt = @p0",
                          strDittaCorrente, CInt(grp.Key), strDatains, If(strOpOggetto.Trim <> "", strOpOggetto.Trim, strOp_Oggetto), strOpCodart.Trim,
                          strOpOpinc.Trim, nOpCodperv, nOpCodtopp, nOpCodcamp, lElseCodorgaOperat)
                End If
                If bGeneraCract Then
                    ScriviAttivitaLead(CInt(grp.Key), strDatains, If(strCaOggetto.Trim <> "", strCaOggetto.Trim, strCa_Oggetto), nCaCodtaco,
                                       DataDbLead(strCaDataprev), OraPrevistaLead(dCaOraprev), strCaOpincpr.Trim, "A", "")
                End If
            Next

            If Not ConcludiElaborazione(bSend, strSendTipo, strOggetto, bRicConferm, bAncheAgenti, bConsentiMod, bConvPdf, strCodruolo, strMsg) Then Return False
            If bSend AndAlso bScriviCract Then
                For Each dtr As DataRow In dttPubblica.Rows
                    If NTSCStr(dtr("conto")) = "" Then Continue For
                    ScriviAttivitaLead(NTSCInt(dtr("conto")), strDatains, If(strOggetto.Trim <> "", strOggetto.Trim, Path.GetFileName(NTSCStr(dtr("file")))),
                                       nCaCodtaco, strDatains, CDec(Date.Now.Hour) + CDec(Date.Now.Minute) / 100, oApp.User.Nome, "E", NTSCStr(dtr("file")))
                Next
            End If
            Return True
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function

    ''' <summary>A new CRM action of the lead: "A" to do (at the planned date and time), "E" done (a document sent, strFile).</summary>
    Private Sub ScriviAttivitaLead(ByVal lCodlead As Integer, ByVal strDatains As String, ByVal strOggetto As String, ByVal nCodtaco As Integer,
                                   ByVal strDataprev As String, ByVal dOraprev As Decimal, ByVal strOpincpr As String, ByVal strStato As String, ByVal strFile As String)
        Leggi("INSERT INTO crmacti (codditt, ca_id, ca_codlead, ca_datains, ca_oggetto, ca_codtaco, ca_dataprev, ca_oraprev, ca_opincpr, ca_codorga, ca_stato, ca_file) " &
              "SELECT @p0, COALESCE(MAX(ca_id), 0) + 1, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10 FROM crmacti WHERE codditt = @p0",
              strDittaCorrente, lCodlead, strDatains, strOggetto, nCodtaco, strDataprev, dOraprev, strOpincpr, lElseCodorgaOperat, strStato, strFile)
    End Sub

    ''' <summary>A date of the window as the database keeps it (yyyy-MM-dd).</summary>
    Private Shared Function DataDbLead(ByVal strData As String) As String
        Return NTSCDate(strData).ToString("yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' The planned time as hours.minutes (14.30). The window hands "14.30" with the separator made a
    ''' comma; where the comma is not the decimal separator it reads as 1430 ("00.30" as 30).
    ''' </summary>
    Private Shared Function OraPrevistaLead(ByVal dOra As Decimal) As Decimal
        If Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator <> "," Then Return Math.Truncate(dOra / 100) + (dOra Mod 100) / 100
        Return dOra
    End Function
End Class
