''' <summary>
''' Entity of the "print to Word" child programs. This part: the equipment documents of a job task
''' for BNPMDOTA (program BN__STW6): the task's resources merged into the caller's template, with a
''' protocol, sent to the resources' contacts.
''' </summary>
Partial Public Class CLE__STWO
    ''' <summary>The caller's template and the document to create.</summary>
    Public strMod As String = ""
    Public strDoc As String = ""
    ''' <summary>The job task, and the progressive of the task's document.</summary>
    Public lTask As Integer
    Public lProgr As Integer
    ''' <summary>Instance ids of the caller's work copies of the task's documents, values and custom fields (the caller's own bookkeeping; the saved rows are read).</summary>
    Public lInstidTTDocumtas As Integer
    Public lInstidTTValtask As Integer
    Public lInstidTTCampispw As Integer

    ''' <summary>The resources of the job task, with their contact (an account), the job's, the task's and the company's fields.</summary>
    Public Function RitornaDatiDaElaborare_Bnpmdota() As DataTable
        Dim dtt As DataTable = Leggi("SELECT d.*, r.ri_descr, r.ri_conto, c.co_descr, " &
                                     "(SELECT t.pt_descr FROM pmtask t WHERE t.codditt = d.codditt AND t.pt_comme = d.pd_comme AND t.pt_task = d.pd_task " &
                                     "ORDER BY t.pt_prev DESC, t.pt_rev DESC, t.pt_var DESC LIMIT 1) AS pt_descr, " &
                                     "a.an_descr1, a.an_email, a.an_faxtlx FROM pmdota d " &
                                     "JOIN risorse r ON r.codditt = d.codditt AND r.ri_codris = d.pd_codris " &
                                     "LEFT JOIN commess c ON c.codditt = d.codditt AND c.co_comme = d.pd_comme " &
                                     "LEFT JOIN anagra a ON a.codditt = r.codditt AND a.an_conto = r.ri_conto " &
                                     "WHERE d.codditt = @p0 AND d.pd_comme = @p1 AND d.pd_task = @p2 ORDER BY d.pd_riga",
                                     strDittaCorrente, lComm, lTask)
        For Each dtc As DataColumn In dtrDitta.Table.Columns
            If Not dtt.Columns.Contains(dtc.ColumnName) Then dtt.Columns.Add(dtc.ColumnName, dtc.DataType, CLN__STD.CStrSQL(dtrDitta(dtc)))
        Next
        Return dtt
    End Function

    ''' <summary>
    ''' Writes the task's equipment document: its resources (one section each) merged into strMod
    ''' with the processing date and the protocol (bProt, nAnno, lNumero, strProtoca), saved as
    ''' strDoc (a bare name goes to the documents folder); bStampa prints it, bModifica opens it for
    ''' editing. The document is then sent to the resources' contacts, each by its own channel; a
    ''' contact with neither e-mail nor fax number is, with bSegnala, put to the window
    ''' (MAILLIST_:): "N" leaves it out, "S" goes on. The sending's result in strMsg.
    ''' </summary>
    Public Function GeneraFileBnpmdota(ByVal bModifica As Boolean, ByVal bStampa As Boolean, ByVal bSegnala As Boolean, ByVal dtDataelab As Date,
                                       ByRef strMsg As String) As Boolean
        Try
            If Not File.Exists(FileModello(strMod)) Then Return Errore(strMsg, "Modello di Word |" & strMod & "| inesistente")
            Dim dtt As DataTable = RitornaDatiDaElaborare_Bnpmdota()
            If dtt.Rows.Count = 0 Then Return Errore(strMsg, "Nessuna risorsa dell'attività |" & lTask & "| della commessa |" & lComm & "| da elaborare")
            dtt.Columns.Add("dataelab", GetType(String), CLN__STD.CStrSQL(dtDataelab.ToShortDateString))
            AggiungiDatiProt(dtt)
            NuovaElaborazione()
            For Each dtr As DataRow In dtt.Rows
                ThrowRemoteEvent("PRINTWORD:" & CLN__STD.NTSCStr(dtr("pd_codris")))
            Next
            Dim strFile As String = FileDocumento(strDoc)
            CreaDocumento(dtt.Rows.Cast(Of DataRow), strMod, strFile, bModifica)
            If bStampa Then StampaDocumento(strFile)
            RegistraProt(strFile, lComm, dtDataelab)

            Dim bInvia As Boolean = False
            For Each dtr As DataRow In dtt.Rows.Cast(Of DataRow).Where(Function(r) Not IsDBNull(r("ri_conto"))).GroupBy(Function(r) CLN__STD.NTSCStr(r("ri_conto"))).Select(Function(g) g.First)
                If bSegnala AndAlso CLN__STD.NTSCStr(dtr("an_email")).Trim = "" AndAlso CLN__STD.NTSCStr(dtr("an_faxtlx")).Trim = "" Then
                    Dim strDomanda As String = oApp.Tr(Me, 0, "Il contatto |" & CLN__STD.NTSCStr(dtr("ri_conto")) & " " & CLN__STD.NTSCStr(dtr("an_descr1")) &
                                                       "| della risorsa |" & CLN__STD.NTSCStr(dtr("ri_descr")) & "| non ha né e-mail né numero di fax nella tabella risorse/contatti." &
                                                       vbCrLf & "Inviare comunque il documento a questo contatto?")
                    If ThrowRemoteEvent("MAILLIST_:" & strDomanda) = "N" Then Continue For
                End If
                DocumentoCreato(strFile, CLN__STD.NTSCStr(dtr("ri_conto")))
                bInvia = True
            Next
            If Not bInvia Then DocumentoCreato(strFile, "")
            Dim strOggetto As String = oApp.Tr(Me, 0, "Commessa |" & lComm & "| attività |" & lTask & "| " & CLN__STD.NTSCStr(dtt.Rows(0)("pt_descr")) & If(bProt, " - protocollo " & TestoProt(), ""))
            bInvioPerRecapito = True
            Return ConcludiElaborazione(bInvia, " ", strOggetto, False, False, False, False, "", strMsg)
        Catch ex As Exception
            Return Errore(strMsg, ex.Message)
        End Try
    End Function
End Class
